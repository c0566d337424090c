/* Stand-in for PlaySound from winmm.dll, the Windows sound API, which these machines lack.
 * Built as libwinmm.so, where Mono looks for "winmm.dll" through LD_LIBRARY_PATH.
 * No sound device is emulated: it checks that the named file is a readable RIFF/WAVE file,
 * returns 1 when it is and 0 otherwise, and says which on standard error. */
#include <stdio.h>
#include <string.h>

int PlaySound(const char *name, int module, int flags)
{
    char head[12];
    int ok = 0;
    FILE *f = name ? fopen(name, "rb") : NULL;

    (void)module;
    (void)flags;
    if (f) {
        ok = fread(head, 1, 12, f) == 12 && memcmp(head, "RIFF", 4) == 0 && memcmp(head + 8, "WAVE", 4) == 0;
        fclose(f);
    }
    fprintf(stderr, "PlaySound: %s: %s\n", name ? name : "(null)", ok ? "RIFF/WAVE file" : "not a readable RIFF/WAVE file");
    return ok;
}
