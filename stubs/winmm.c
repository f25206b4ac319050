/* Stand-in for winmm.dll, which Windows alone has: it plays the CD drive for Form1.
   It exports mciSendStringA in the form that Form1 declares and answers 0, success.
   Each command it gets becomes one line, "winmm: <command>", on standard output, or
   appended to the file that the environment variable WINMM_LOG names. */
#include <stdio.h>
#include <stdlib.h>

unsigned int mciSendStringA(const char *command, char *returnString, unsigned int returnLength, void *callback)
{
    const char *path = getenv("WINMM_LOG");
    FILE *out = path ? fopen(path, "a") : stdout;
    if (!out)
        return 0;
    fprintf(out, "winmm: %s\n", command);
    if (out == stdout)
        fflush(out);
    else
        fclose(out);
    return 0;
}
