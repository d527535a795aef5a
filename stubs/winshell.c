/* Stand-in for the Windows shell (Shlwapi.dll and shell32.dll), which Mono cannot load here.
   Only the two functions Form1 calls: SHAutoComplete does nothing, ExtractIconExA finds no icons.
   The build compiles it to libwinshell.so; GarteNex.exe.config maps both DLL names to it. */
int SHAutoComplete(void *hWndEdit, unsigned int dwFlags)
{
    return 0; /* S_OK */
}

int ExtractIconExA(const char *lpszFile, int nIconIndex, void **phiconLarge, void **phiconSmall, int nIcons)
{
    *phiconLarge = 0;
    *phiconSmall = 0;
    return 0;
}
