/* Plain stand-ins for the Windows calls TimeTip makes (user32, gdi32, dwmapi, kernel32).
   There is no Windows here: each call answers as Windows does on a harmless success, except that
   DwmIsCompositionEnabled reports composition off and SetLocalTime refuses, since this machine's
   clock is not the program's to set. Mono reaches this file through TimeTip.exe.config (dllmap). */
#include <stdint.h>

typedef intptr_t HANDLE;

/* user32 */
intptr_t SendMessage(HANDLE hwnd, int msg, int wparam, int lparam) { return 0; }
int ReleaseCapture(void) { return 1; }
int ShowWindow(HANDLE hwnd, int cmd) { return 1; }
int SetWindowLong(HANDLE hwnd, int index, int value) { return 0; }
int SetWindowPos(HANDLE hwnd, HANDLE after, int x, int y, int cx, int cy, int flags) { return 1; }
HANDLE GetDC(HANDLE hwnd) { return 1; }
int ReleaseDC(HANDLE hwnd, HANDLE hdc) { return 1; }
int UpdateLayeredWindow(HANDLE hwnd, HANDLE dst, void *pos, void *size, HANDLE src, void *srcpos,
                        int key, void *blend, int flags) { return 1; }

/* gdi32 */
HANDLE CreateCompatibleDC(HANDLE hdc) { return 1; }
HANDLE SelectObject(HANDLE hdc, HANDLE obj) { return 1; }
int DeleteObject(HANDLE obj) { return 1; }
int DeleteDC(HANDLE hdc) { return 1; }

/* dwmapi: no desktop compositor */
int DwmIsCompositionEnabled(int *enabled) { *enabled = 0; return 0; }
int DwmSetWindowAttribute(HANDLE hwnd, int attr, void *value, int size) { return 0; }
int DwmExtendFrameIntoClientArea(HANDLE hwnd, void *margins) { return 0; }

/* kernel32: refused, returns FALSE */
int SetLocalTime(void *time) { return 0; }
