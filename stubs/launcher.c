/* Stand-in for the two launchers the admin tool runs from the game's bin folder: the server
 * controller (stalker_ccs.exe), called as "/wait <server> <arguments>", runs that server with its
 * arguments; the anti-cheat launcher (xrsace2_1510.exe) runs the client xrEngine.exe of the
 * current folder with the arguments it was given. It runs the program in its own place (exec), so
 * the server or client is there, under its own name, as soon as the launcher is: the tool scans
 * for it right after starting the launcher. make-game.sh builds it. */
#include <string.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    char **run = argv;
    if (argc > 2 && strcmp(argv[1], "/wait") == 0)
        run = argv + 2;
    else
        argv[0] = "xrEngine.exe";
    execv(run[0], run);
    return 127;
}
