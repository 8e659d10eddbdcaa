/* Stand-in for Windows' power control: the ExitWindowsEx of user32.dll. Built as libuser32.so
   beside ZensaVan.exe, where Mono loads it for user32.dll. It shuts nothing down: it reports the
   request it was given on standard error and returns TRUE. */
#include <stdio.h>

int ExitWindowsEx(unsigned int uFlags, unsigned int dwReason)
{
    fprintf(stderr, "ExitWindowsEx uFlags=%u dwReason=%u\n", uFlags, dwReason);
    return 1;
}
