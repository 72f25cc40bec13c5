/* Stand-in for winmm.dll, the Windows sound device's DLL, built as libwinmm.so beside the exes
 * (Mono looks there for "winmm.dll"). PlaySound plays nothing: it appends the file it was asked
 * to play to sound.log in the working folder, one line a call, so a run shows what would sound
 * and how often. */
#include <stdio.h>

int PlaySound(const char *name, int hmod, int flags)
{
    FILE *log = fopen("sound.log", "a");

    if (log == NULL)
        return 0;
    fprintf(log, "%s\n", name != NULL ? name : "");
    fclose(log);
    return 1;
}
