/* Stand-in for the two launchers the admin tool runs from the game's bin folder: the server
 * controller (stalker_ccs.exe), called as "/wait <server> <arguments>", runs that server with its
 * arguments; the anti-cheat launcher (xrsace2_1510.exe) runs the client xrEngine.exe of the
 * current folder with the arguments it was given. Either way it waits for the program it
 * started, so the server or client is the process the tool's scans find. make-game.sh builds it. */
#include <string.h>
#include <sys/wait.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    char **run = argv;
    if (argc > 2 && strcmp(argv[1], "/wait") == 0)
        run = argv + 2;
    else
        argv[0] = "xrEngine.exe";
    pid_t pid = fork();
    if (pid == 0) {
        execv(run[0], run);
        _exit(127);
    }
    int status = 0;
    waitpid(pid, &status, 0);
    return WIFEXITED(status) ? WEXITSTATUS(status) : 1;
}
