/*
 * Stand-in for Windows' Shell32.dll, which this machine does not have. Built beside the program as
 * libShell32.so, where Mono finds it for modWindows.windows_About (Help > About Windows). No
 * Windows about box can be shown here: ShellAboutA writes the texts it is given to standard error
 * and reports success.
 */
#include <stdio.h>

int ShellAboutA(int window, const char *app, const char *other, int icon)
{
    (void)window;
    (void)icon;
    fprintf(stderr, "About %s: %s\n", app ? app : "", other ? other : "");
    return 1;
}
