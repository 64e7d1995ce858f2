/* Stand-in for winmm.dll's joystick calls, built into libwinmm.so. The joystick is the file
   "joystick" in CYNOTOR_STUBS: one line "BUTTONS X Y", BUTTONS the dwButtons mask. No file means
   the joystick is unplugged. joyGetPosEx refuses a dwSize other than the structure's size. */
#include <stdint.h>
#include "stubs.h"

#define JOYERR_PARMS 165
#define JOYERR_UNPLUGGED 167

typedef struct {
    int32_t dwSize, dwFlags, dwXpos, dwYpos, dwZpos, dwRpos, dwUpos, dwVpos;
    int32_t dwButtons, dwButtonNumber, dwPOV, dwReserved1, dwReserved2;
} JOYINFOEX;

static int read_joystick(int32_t *buttons, int32_t *x, int32_t *y)
{
    FILE *f = stub_open("joystick", "r");
    int n;
    if (!f)
        return JOYERR_UNPLUGGED;
    n = fscanf(f, "%d %d %d", buttons, x, y);
    fclose(f);
    return n == 3 ? 0 : JOYERR_UNPLUGGED;
}

int joyGetDevCapsA(int uJoyID, void *pjc, int cjc)
{
    int32_t buttons, x, y;
    (void)uJoyID;
    (void)pjc;
    (void)cjc;
    return read_joystick(&buttons, &x, &y);
}

int joyGetPosEx(int uJoyID, JOYINFOEX *pji)
{
    int32_t buttons, x, y;
    (void)uJoyID;
    if (pji->dwSize != (int32_t)sizeof *pji)
        return JOYERR_PARMS;
    if (read_joystick(&buttons, &x, &y))
        return JOYERR_UNPLUGGED;
    pji->dwXpos = x;
    pji->dwYpos = y;
    pji->dwButtons = buttons;
    return 0;
}
