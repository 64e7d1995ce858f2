/* Stand-in for user32.dll, built into libuser32.so. In CYNOTOR_STUBS, "keys" lists the virtual-key
   codes held down, "window" holds the foreground window's title, and keybd_event and mouse_event
   append a line each to "input.log". */
#include <stdint.h>
#include <string.h>
#include "stubs.h"

int GetAsyncKeyState(int64_t vKey)
{
    FILE *f = stub_open("keys", "r");
    long held;
    int state = 0;
    if (!f)
        return 0;
    while (!state && fscanf(f, "%ld", &held) == 1)
        if (held == vKey)
            state = 0x8000;
    fclose(f);
    return state;
}

int DestroyIcon(void *hIcon)
{
    (void)hIcon;
    return 1;
}
