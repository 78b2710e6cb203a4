/*
 * Stand-in for Windows uxtheme.dll, for running the program under Mono on Linux (built as
 * libuxtheme.so). Exports only the entry points that the VB code declares: no theme is active.
 */
#include <stdint.h>

int32_t IsThemeActive(void) { return 0; }

int32_t IsAppThemed(void) { return 0; }
