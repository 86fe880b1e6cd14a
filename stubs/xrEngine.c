/* Stand-in for the game's engine: both the dedicated server (bin/dedicated\xrEngine.exe) and the
 * game client (bin\xrEngine.exe) that the admin tool starts, finds and stops. It is no game: it
 * writes its command line to a log beside itself (its own file name with "_" for "\\", + ".log",
 * e.g. bin/dedicated_xrEngine.exe.log) and runs until it is stopped. make-game.sh builds it and
 * links the controller (stalker_ccs.exe) to the server and the anti-cheat launcher (xrsace2_1510.exe)
 * to the client, so that starting either is starting the program it launches. */
#include <limits.h>
#include <stdio.h>
#include <string.h>
#include <unistd.h>

int main(int argc, char **argv)
{
    char path[PATH_MAX + 8];
    ssize_t n = readlink("/proc/self/exe", path, PATH_MAX);
    if (n < 0)
        return 1;
    strcpy(path + n, ".log");
    for (char *c = path; *c; c++)
        if (*c == '\\')
            *c = '_';
    FILE *log = fopen(path, "w");
    if (!log)
        return 1;
    for (int i = 1; i < argc; i++)
        fprintf(log, i > 1 ? " %s" : "%s", argv[i]);
    fputc('\n', log);
    fclose(log);
    for (;;)
        pause();
}
