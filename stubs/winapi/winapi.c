/*
 * Stand-in for the five Windows API functions that src/ShutDownClass.vb declares (user32,
 * kernel32, advapi32), for running PC Timer under Mono on Linux. It switches nothing off:
 * each call is recorded, one line, on stderr and, when PCTIMER_WINAPI_LOG names a file, in
 * that file. It keeps Windows' rule: ExitWindowsEx refuses a shut down, power off or reboot
 * unless the shutdown privilege was enabled through AdjustTokenPrivileges first.
 * Built as libadvapi32.so; libuser32.so and libkernel32.so only depend on it, so the three
 * names share this one copy and its state.
 */
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define CURRENT_PROCESS (-1)
#define PROCESS_TOKEN 4
#define SE_SHUTDOWN_PRIVILEGE 19
#define SE_PRIVILEGE_ENABLED 2
#define EWX_SHUTDOWN 1
#define EWX_REBOOT 2
#define EWX_POWEROFF 8

typedef struct { int LowPart; int HighPart; } LUID;
typedef struct { int PrivilegeCount; LUID Luid; int Attributes; } TOKEN_PRIVILEGES;

static int shutdown_privilege_enabled;

static void record(const char *format, ...)
{
    const char *path = getenv("PCTIMER_WINAPI_LOG");
    FILE *files[2] = { stderr, path && *path ? fopen(path, "a") : NULL };
    for (int i = 0; i < 2; i++) {
        if (!files[i])
            continue;
        va_list args;
        va_start(args, format);
        vfprintf(files[i], format, args);
        va_end(args);
        fputc('\n', files[i]);
        fflush(files[i]);
    }
    if (files[1])
        fclose(files[1]);
}

int GetCurrentProcess(void)
{
    record("GetCurrentProcess() = %d", CURRENT_PROCESS);
    return CURRENT_PROCESS;
}

int OpenProcessToken(int process, int access, int *token)
{
    int ok = process == CURRENT_PROCESS;
    *token = ok ? PROCESS_TOKEN : 0;
    record("OpenProcessToken(%d, 0x%x) = %d, token %d", process, access, ok, *token);
    return ok;
}

int LookupPrivilegeValueA(const char *system, const char *name, LUID *luid)
{
    int ok = name && strcmp(name, "SeShutdownPrivilege") == 0;
    if (ok) {
        luid->LowPart = SE_SHUTDOWN_PRIVILEGE;
        luid->HighPart = 0;
    }
    record("LookupPrivilegeValueA(\"%s\", \"%s\") = %d", system ? system : "", name ? name : "", ok);
    return ok;
}

int AdjustTokenPrivileges(int token, int disable_all, TOKEN_PRIVILEGES *state, int length,
                          TOKEN_PRIVILEGES *previous, int *return_length)
{
    int ok = token == PROCESS_TOKEN;
    if (ok && previous)
        previous->PrivilegeCount = 0;
    if (return_length)
        *return_length = 0;
    if (ok && disable_all)
        shutdown_privilege_enabled = 0;
    else if (ok && state && state->PrivilegeCount == 1 && state->Luid.LowPart == SE_SHUTDOWN_PRIVILEGE
             && state->Luid.HighPart == 0)
        shutdown_privilege_enabled = (state->Attributes & SE_PRIVILEGE_ENABLED) != 0;
    record("AdjustTokenPrivileges(%d, %d, count %d, luid %d, attributes %d, length %d) = %d, shutdown privilege %s",
           token, disable_all, state ? state->PrivilegeCount : 0, state ? state->Luid.LowPart : 0,
           state ? state->Attributes : 0, length, ok, shutdown_privilege_enabled ? "enabled" : "disabled");
    return ok;
}

int ExitWindowsEx(int flags, int reserved)
{
    int needs_privilege = (flags & (EWX_SHUTDOWN | EWX_REBOOT | EWX_POWEROFF)) != 0;
    int ok = !needs_privilege || shutdown_privilege_enabled;
    record("ExitWindowsEx(%d, %d) = %d", flags, reserved, ok);
    return ok;
}
