/*
 * Stand-in for Windows kernel32.dll, for running the program under Mono on Linux (built as
 * libkernel32.so). Exports only the entry points that the VB code declares:
 * - GetCurrentThreadId gives the calling thread's real id (gettid).
 * - SetProcessWorkingSetSize reports success and trims nothing.
 * - LoadLibraryA and GetProcAddress find nothing (0), so the visual style checks answer False;
 *   FreeLibrary succeeds for any non-zero handle, as on Windows.
 */
#define _GNU_SOURCE
#include <stddef.h>
#include <stdint.h>
#include <unistd.h>
#include <sys/syscall.h>

uint32_t GetCurrentThreadId(void) { return (uint32_t)syscall(SYS_gettid); }

int32_t SetProcessWorkingSetSize(void *hProcess, size_t dwMinimumWorkingSetSize, size_t dwMaximumWorkingSetSize)
{
    (void)hProcess; (void)dwMinimumWorkingSetSize; (void)dwMaximumWorkingSetSize;
    return 1;
}

void *LoadLibraryA(const char *lpLibFileName) { (void)lpLibFileName; return NULL; }

void *GetProcAddress(void *hModule, const char *lpProcName) { (void)hModule; (void)lpProcName; return NULL; }

int32_t FreeLibrary(void *hLibModule) { return hLibModule != NULL; }
