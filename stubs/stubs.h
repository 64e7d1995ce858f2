/* Shared by the stand-ins for the Windows DLLs: opens a file in the folder that CYNOTOR_STUBS
   names, where the stand-ins keep the joystick, the keyboard and the desktop as plain files. */
#include <stdio.h>
#include <stdlib.h>

static FILE *stub_open(const char *name, const char *mode)
{
    char path[4096];
    const char *dir = getenv("CYNOTOR_STUBS");
    snprintf(path, sizeof path, "%s/%s", dir ? dir : ".", name);
    return fopen(path, mode);
}
