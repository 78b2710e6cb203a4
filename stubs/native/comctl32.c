/*
 * Stand-in for Windows comctl32.dll, for running the program under Mono on Linux (built as
 * libcomctl32.so). Exports only the entry points that the VB code declares:
 * - DllGetVersion answers E_NOTIMPL, so the visual style checks answer False.
 * - ImageList_GetIcon finds no icon (0): there are no image lists here.
 */
#include <stddef.h>
#include <stdint.h>

#define E_NOTIMPL ((int32_t)0x80004001)

int32_t DllGetVersion(void *pdvi) { (void)pdvi; return E_NOTIMPL; }

void *ImageList_GetIcon(void *himl, int32_t i, uint32_t flags) { (void)himl; (void)i; (void)flags; return NULL; }
