/* Stand-in for the Windows desktop's user32.dll: only SystemParametersInfo, which Form1.Timer2_Tick
   calls to set the wallpaper. There is no Windows desktop here, so it shows nothing: it prints the
   action and the file it was asked to show, and reports success.
   Build: gcc -shared -fPIC -o stubs/libuser32.DLL.so stubs/user32.c */
#include <stdio.h>

int SystemParametersInfo(int action, int param, const char *file, int flags)
{
    printf("SystemParametersInfo: action %d, file %s\n", action, file ? file : "(none)");
    fflush(stdout);
    return 1;
}
