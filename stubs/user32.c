/* Stand-in for user32.dll, built into libuser32.so. In CYNOTOR_STUBS, "keys" lists the virtual-key
   codes held down, "window" holds the foreground window's title, and keybd_event and mouse_event
   append a line each to "input.log". */
#include <string.h>
#include "stubs.h"

int GetAsyncKeyState(int vKey)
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

/* The foreground window is handle 1 while the file "window" holds its title, else none (0). */
void *GetForegroundWindow(void)
{
    FILE *f = stub_open("window", "r");
    if (!f)
        return 0;
    fclose(f);
    return (void *)1;
}

int GetWindowTextA(void *hWnd, char *lpString, int nMaxCount)
{
    FILE *f = hWnd ? stub_open("window", "r") : 0;
    int n = 0;
    if (nMaxCount < 1)
        return 0;
    lpString[0] = 0;
    if (!f)
        return 0;
    if (fgets(lpString, nMaxCount, f))
        n = strcspn(lpString, "\r\n");
    lpString[n] = 0;
    fclose(f);
    return n;
}

static void log_input(const char *line, int value, const char *tail)
{
    FILE *f = stub_open("input.log", "a");
    if (!f)
        return;
    fprintf(f, "%s %d%s\n", line, value, tail);
    fclose(f);
}

void keybd_event(unsigned char bVk, unsigned char bScan, int dwFlags, int dwExtraInfo)
{
    (void)bScan;
    (void)dwExtraInfo;
    log_input("key", bVk, dwFlags & 2 ? " up" : " down");
}

void mouse_event(int dwFlags, int dx, int dy, int cButtons, int dwExtraInfo)
{
    (void)dx;
    (void)dy;
    (void)cButtons;
    (void)dwExtraInfo;
    log_input("mouse", dwFlags, "");
}
