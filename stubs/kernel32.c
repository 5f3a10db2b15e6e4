/*
 * Stand-in for the two kernel32.dll INI calls that Form1.vb declares (GetPrivateProfileStringA and
 * WritePrivateProfileStringA), for Mono on Linux, where no Windows DLL is to be had. src/App.config
 * maps kernel32.dll to this library. It reads and writes a real INI-style file: "[section]" lines and
 * "key=value" lines, names compared without regard to case. A Windows path arrives with backslashes;
 * they are taken as separators, as MONO_IOMAP does for the managed file calls.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static char *unix_path(const char *name)
{
    char *path = strdup(name), *p;
    for (p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    return path;
}

/* The whole file as one string, or NULL when it can't be read. */
static char *read_all(const char *name)
{
    char *path = unix_path(name), *text = NULL;
    FILE *f = fopen(path, "rb");
    free(path);
    if (f) {
        long size;
        fseek(f, 0, SEEK_END);
        size = ftell(f);
        rewind(f);
        text = calloc(size + 1, 1);
        if (fread(text, 1, size, f) != (size_t)size)
            text[0] = 0;
        fclose(f);
    }
    return text;
}

/* Cuts surrounding blanks in place; returns the start. */
static char *trim(char *s)
{
    char *end = s + strlen(s);
    while (isspace((unsigned char)*s))
        s++;
    while (end > s && isspace((unsigned char)end[-1]))
        *--end = 0;
    return s;
}

/* Line kinds: 1 a "[section]" line, with its name in *name; 2 a "key=value" line, with key and value; 0 else. */
static int parse(char *line, char **name, char **value)
{
    char *s = trim(line), *eq;
    if (*s == '[' && strchr(s, ']')) {
        *strchr(s, ']') = 0;
        *name = trim(s + 1);
        return 1;
    }
    if ((eq = strchr(s, '=')) != NULL) {
        *eq = 0;
        *name = trim(s);
        *value = trim(eq + 1);
        return 2;
    }
    return 0;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def, char *buffer, int size,
                             const char *file)
{
    char *text = read_all(file), *line, *next, *name, *value;
    const char *found = def ? def : "";
    int in_section = 0, length;
    for (line = text; line && *line; line = next) {
        next = line + strcspn(line, "\n");
        if (*next)
            *next++ = 0;
        switch (parse(line, &name, &value)) {
        case 1:
            in_section = strcasecmp(name, section) == 0;
            break;
        case 2:
            if (in_section && strcasecmp(name, key) == 0) {
                found = value;
                next = "";
            }
            break;
        }
    }
    length = size > 0 ? (int)strlen(found) : 0;
    if (size > 0) {
        if (length > size - 1)
            length = size - 1;
        memcpy(buffer, found, length);
        buffer[length] = 0;
    }
    free(text);
    return length;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char *text = read_all(file), *line, *next, *copy, *name, *old, *path = unix_path(file);
    int in_section = 0, section_seen = 0, written = 0;
    FILE *f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(text);
        return 0;
    }
    for (line = text; line && *line; line = next) {
        next = line + strcspn(line, "\n");
        if (*next)
            *next++ = 0;
        copy = strdup(line);
        switch (written ? 0 : parse(copy, &name, &old)) {
        case 1:
            /* Leaving the section without meeting the key: the key goes at its end. */
            if (in_section) {
                fprintf(f, "%s=%s\n", key, value);
                written = 1;
            }
            in_section = strcasecmp(name, section) == 0;
            section_seen |= in_section;
            break;
        case 2:
            if (in_section && strcasecmp(name, key) == 0) {
                fprintf(f, "%s=%s\n", key, value);
                written = 1;
                free(copy);
                continue;
            }
            break;
        }
        free(copy);
        fprintf(f, "%s\n", line);
    }
    if (!written) {
        if (!section_seen)
            fprintf(f, "[%s]\n", section);
        fprintf(f, "%s=%s\n", key, value);
    }
    free(text);
    return fclose(f) == 0;
}
