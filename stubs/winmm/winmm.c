/* STAND-IN for the Windows sound device (PlaySound from winmm.dll), built as libwinmm.so beside
   the program's .exe, where Mono looks for it. It plays nothing: it writes one line to standard
   error naming the file and flags it was asked for, and returns 1 as a played sound would. */
#include <stdio.h>

int PlaySound(const char *name, int hmod, int flags)
{
    fprintf(stderr, "PlaySound: %s flags=0x%X\n", name ? name : "(null)", flags);
    (void)hmod;
    return 1;
}
