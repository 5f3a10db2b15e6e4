/*
 * Stand-in for Windows' cmd.exe, which Form1 starts as "C:\\Windows\\System32\\cmd.exe /C RAGEPluginHook.exe"
 * with the game folder as working folder. It runs "/C PROGRAM [ARGUMENTS]" from that folder and waits for it, as
 * cmd /C does. It is a program of its own, so that Mono names its process "cmd" as Windows does. stubs/build
 * lays it out where Mono finds it under Form1's literal path.
 */
#include <stdio.h>
#include <string.h>
#include <sys/wait.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    char program[4096];
    int status;
    pid_t child;
    if (argc < 3 || strcmp(argv[1], "/C") != 0) return 1;
    snprintf(program, sizeof program, "./%s", argv[2]);
    argv[2] = program;
    child = fork();
    if (child == 0) {
        execv(program, argv + 2);
        _exit(127);
    }
    if (child < 0 || waitpid(child, &status, 0) < 0) return 1;
    return WIFEXITED(status) ? WEXITSTATUS(status) : 1;
}
