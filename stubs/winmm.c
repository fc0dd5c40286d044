/* Stand-in for winmm.dll on Linux, built as libwinmm.so and mapped to it by the <dllmap> in
 * src/App.config. These machines have no sound device, so nothing is played: each call writes
 * one line to standard error saying what the device was asked, and answers as Windows does on
 * success. */
#include <stdio.h>

int PlaySoundA(const char *sound, int module, int flags)
{
    fprintf(stderr, "winmm: PlaySound %s\n", sound ? sound : "(none)");
    return 1;
}

int mciSendStringA(const char *command, char *returnString, int returnLength, int callback)
{
    fprintf(stderr, "winmm: mciSendString %s\n", command ? command : "");
    if (returnString != NULL && returnLength > 0)
        returnString[0] = '\0';
    return 0;
}
