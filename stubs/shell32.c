/* Stand-in for shell32.dll, built into libshell32.so: no file holds an icon here. */

void *ExtractIconA(void *hInst, const char *lpszExeFileName, int nIconIndex)
{
    (void)hInst;
    (void)lpszExeFileName;
    (void)nIconIndex;
    return 0;
}
