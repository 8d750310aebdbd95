/* Stand-in for the Windows DLL functions the program calls (user32 and kernel32's Beep).
 * Built into libuser32.so, found by Mono for "user32" through LD_LIBRARY_PATH, and put in
 * LD_PRELOAD so that Beep, which Mono maps from kernel32 to itself, resolves here too.
 * Each call writes one line naming itself and its arguments to stderr. */
#include <stdint.h>
#include <stdio.h>

typedef struct { int32_t x, y; } POINT;

void *GetForegroundWindow(void)
{
    fprintf(stderr, "GetForegroundWindow()\n");
    return (void *)1;
}

int SetForegroundWindow(void *hwnd)
{
    fprintf(stderr, "SetForegroundWindow(%p)\n", hwnd);
    return 1;
}

/* A desktop that no window covers whole: every point has a window of its own. */
void *WindowFromPoint(POINT pt)
{
    fprintf(stderr, "WindowFromPoint(%d, %d)\n", pt.x, pt.y);
    return (void *)(((uintptr_t)(uint32_t)pt.x << 32 | (uint32_t)pt.y) + 0x10000);
}

/* The desktop's own window, which WindowFromPoint above never returns. */
void *GetDesktopWindow(void)
{
    fprintf(stderr, "GetDesktopWindow()\n");
    return (void *)0x10;
}

int AnimateWindow(void *hwnd, uint32_t time, uint32_t flags)
{
    fprintf(stderr, "AnimateWindow(%p, %u, 0x%x)\n", hwnd, time, flags);
    return 1;
}

int Beep(uint32_t freq, uint32_t duration)
{
    fprintf(stderr, "Beep(%u, %u)\n", freq, duration);
    return 1;
}
