/* Stand-in for the Windows power calls that Form1 makes (kernel32 GetCurrentProcess, advapi32
   OpenProcessToken, LookupPrivilegeValue and AdjustTokenPrivileges, user32 ExitWindowsEx): the
   machine's power is a device, so ExitWindowsEx only prints the request and succeeds, and the
   others succeed. src/App.config maps the three DLL names to this library with dllmap.
   Build: gcc -shared -fPIC -o libwinpower.so power.c */
#include <stdio.h>
#include <stdint.h>

intptr_t GetCurrentProcess(void) { return -1; }
int OpenProcessToken(intptr_t process, int access, intptr_t *token) { *token = 1; return 1; }
int LookupPrivilegeValue(const void *host, const void *name, int64_t *luid) { *luid = 19; return 1; }
int LookupPrivilegeValueW(const void *host, const void *name, int64_t *luid) { return LookupPrivilegeValue(host, name, luid); }
int AdjustTokenPrivileges(intptr_t token, int disableAll, void *state, int length, void *previous, void *returnLength) { return 1; }

int ExitWindowsEx(int flags, int reason)
{
    const char *what = (flags & 0x8) ? "power off" : (flags & 0x2) ? "reboot" : (flags & 0x1) ? "shut down" : "log off";
    printf("ExitWindowsEx: %s%s\n", what, (flags & 0x14) ? " (forced)" : "");
    fflush(stdout);
    return 1;
}
