/*
 * Stand-in support (not Windows code): the few libgdiplus functions that the stand-in shell32 and
 * user32 use. Under Mono an icon handle (HICON) is a libgdiplus bitmap, so the stand-ins make and
 * free icons through these. Declared here because libgdiplus installs no header.
 */
#ifndef STANDIN_GDIPLUS_H
#define STANDIN_GDIPLUS_H

#include <stdint.h>

#define GDIP_OK 0
#define GDIP_NOT_INITIALIZED 18
#define PIXEL_FORMAT_32BPP_ARGB 0x0026200A

typedef struct {
    uint32_t GdiplusVersion;
    void *DebugEventCallback;
    int32_t SuppressBackgroundThread;
    int32_t SuppressExternalCodecs;
} GdiplusStartupInput;

int GdiplusStartup(uintptr_t *token, const GdiplusStartupInput *input, void *output);
int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, uint8_t *scan0, void **bitmap);
int GdipCreateHICONFromBitmap(void *bitmap, void **hicon);
int GdipDisposeImage(void *image);

#endif
