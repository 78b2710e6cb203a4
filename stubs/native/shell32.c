/*
 * Stand-in for Windows shell32.dll, for running the program under Mono on Linux (built as
 * libshell32.so). Exports only SHGetFileInfo, the one entry point the VB code declares.
 * With SHGFI_ICON it hands back a blank (fully transparent) icon, 16x16 with SHGFI_SMALLICON and
 * 32x32 otherwise, made with libgdiplus; Icon.FromHandle accepts it, and the stand-in DestroyIcon
 * (user32) frees it. The path is not examined beyond being non-empty: the callers test that the
 * file or folder exists before asking. The SHFILEINFO record is cleared over the caller's
 * cbFileInfo bytes, so it suits the narrow and the wide layout alike.
 */
#include <stddef.h>
#include <stdint.h>
#include <string.h>
#include "gdiplus.h"

#define SHGFI_ICON 0x100
#define SHGFI_SMALLICON 0x1

typedef struct {
    void *hIcon;
    int32_t iIcon;
    uint32_t dwAttributes;
    /* display name and type name follow, narrow or wide */
} SHFILEINFO_HEAD;

/* A blank icon; starts libgdiplus if System.Drawing has not done so yet. */
static void *blank_icon(int size)
{
    void *bitmap = NULL, *icon = NULL;
    int status = GdipCreateBitmapFromScan0(size, size, 0, PIXEL_FORMAT_32BPP_ARGB, NULL, &bitmap);
    if (status == GDIP_NOT_INITIALIZED) {
        GdiplusStartupInput input = { 1, NULL, 0, 0 };
        uintptr_t token;
        if (GdiplusStartup(&token, &input, NULL) == GDIP_OK)
            status = GdipCreateBitmapFromScan0(size, size, 0, PIXEL_FORMAT_32BPP_ARGB, NULL, &bitmap);
    }
    if (status != GDIP_OK) return NULL;
    if (GdipCreateHICONFromBitmap(bitmap, &icon) != GDIP_OK) icon = NULL;
    if (icon != bitmap) GdipDisposeImage(bitmap);
    return icon;
}

uintptr_t SHGetFileInfo(const char *pszPath, uint32_t dwFileAttributes, SHFILEINFO_HEAD *psfi,
                        uint32_t cbFileInfo, uint32_t uFlags)
{
    (void)dwFileAttributes;
    if (pszPath == NULL || pszPath[0] == 0) return 0;
    if (psfi != NULL && cbFileInfo >= sizeof(SHFILEINFO_HEAD)) memset(psfi, 0, cbFileInfo);
    if (uFlags & SHGFI_ICON) {
        if (psfi == NULL || cbFileInfo < sizeof(SHFILEINFO_HEAD)) return 0;
        psfi->hIcon = blank_icon((uFlags & SHGFI_SMALLICON) ? 16 : 32);
        if (psfi->hIcon == NULL) return 0;
    }
    return 1;
}
