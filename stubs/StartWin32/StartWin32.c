/* Stand-in for the kernel32/shell32/ole32 calls on Start.exe's (003) path: special folders, full path names, Sleep. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

int SHGetSpecialFolderLocation(int hwnd, int csidl, int *pidl)
{
    if (csidl != 5 && csidl != 0x17) return 0x80070057; /* E_INVALIDARG */
    *pidl = csidl;
    return 0;
}

int SHGetPathFromIDList(int pidl, char *buf)
{
    const char *home = getenv("HOME");
    if (pidl == 5) snprintf(buf, 260, "%s", home ? home : "/");
    else if (pidl == 0x17) snprintf(buf, 260, "/usr/share/applications");
    else return 0;
    return 1;
}

int GetFullPathNameA(const char *name, int len, char *buf, char *part)
{
    char cwd[4096] = "";
    if (*name != '/' && !getcwd(cwd, sizeof cwd)) return 0;
    int n = snprintf(buf, len, "%s%s%s", cwd, *cwd ? "/" : "", name);
    return n < len ? n : n + 1;
}

void Sleep(int ms) { usleep(ms * 1000); }

void CoTaskMemFree(int pidl) { (void)pidl; } /* the pidls above are CSIDL numbers: nothing to free */
