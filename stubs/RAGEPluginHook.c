/*
 * Stand-in for the plugin loader RAGEPluginHook.exe, which Form1 starts through cmd /C in the applied game
 * folder and then looks for by process name. stubs/build compiles it; stubs/make-game-folder --rage copies it
 * into a game folder. It notes in RAGEPluginHook.log in its working folder that it was started and where,
 * then keeps running for 30 seconds under the process name RAGEPluginHook.
 */
#include <stdio.h>
#include <unistd.h>

int main(void)
{
    char folder[4096];
    FILE *log = fopen("RAGEPluginHook.log", "a");
    if (log) {
        fprintf(log, "started in %s\n", getcwd(folder, sizeof folder) ? folder : "?");
        fclose(log);
    }
    sleep(30);
    return 0;
}
