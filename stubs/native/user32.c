/*
 * Stand-in for Windows user32.dll, for running the program under Mono on Linux (built as
 * libuser32.so). It exports only the entry points that the VB code declares. Mono's Windows Forms
 * does not use user32, so no real window state is available here:
 * - GetForegroundWindow and WindowFromPoint return 0 ("no window"). The bars treat a missing
 *   foreground window as focus outside the bars (Coolbar.IsFocusOutsideBars), so a bar shows
 *   when the pointer reaches its edge. A fixed non-zero handle would match no bar and no shell
 *   window class, and the bars would never show unless "always show" is on.
 * - GetClassNameW finds no class (returns 0), so the shell window tests answer False.
 * - GetWindowThreadProcessId returns thread 0 (no window), process id 0.
 * - AttachThreadInput reports success, so the attach and detach pairs run as on Windows.
 * - DestroyIcon frees an icon made by the stand-in SHGetFileInfo (a libgdiplus bitmap).
 */
#include <stddef.h>
#include <stdint.h>
#include "gdiplus.h"

typedef struct { int32_t x, y; } POINT;

void *GetForegroundWindow(void) { return NULL; }

void *WindowFromPoint(POINT point) { (void)point; return NULL; }

int32_t AttachThreadInput(uint32_t idAttach, uint32_t idAttachTo, int32_t fAttach)
{
    (void)idAttach; (void)idAttachTo; (void)fAttach;
    return 1;
}

uint32_t GetWindowThreadProcessId(void *hWnd, uint32_t *lpdwProcessId)
{
    (void)hWnd;
    if (lpdwProcessId) *lpdwProcessId = 0;
    return 0;
}

int32_t GetClassNameW(void *hWnd, uint16_t *lpClassName, int32_t nMaxCount)
{
    (void)hWnd;
    if (lpClassName && nMaxCount > 0) lpClassName[0] = 0;
    return 0;
}

int32_t DestroyIcon(void *hIcon)
{
    return hIcon != NULL && GdipDisposeImage(hIcon) == GDIP_OK;
}
