/* Stand-in for the Windows user32.dll functions that Daldeto declares, built into libuser32.so
   for Mono: idle time and the screen saver come from the X server on $DISPLAY, and what would
   act on Windows (monitor off, lock, hot keys) is printed on standard error. */
#include <stdio.h>
#include <X11/Xlib.h>
#include <X11/extensions/scrnsaver.h>

unsigned int GetTickCount(void);

struct LASTINPUTINFO { unsigned int cbSize; unsigned int dwTime; };

static int ScreenSaverQuery(XScreenSaverInfo *info)
{
    static Display *display;
    int event, error;
    if (!display && !(display = XOpenDisplay(NULL)))
        return 0;
    return XScreenSaverQueryExtension(display, &event, &error)
        && XScreenSaverQueryInfo(display, DefaultRootWindow(display), info);
}

int GetLastInputInfo(struct LASTINPUTINFO *plii)
{
    XScreenSaverInfo info = { 0 };
    ScreenSaverQuery(&info);
    plii->dwTime = GetTickCount() - (unsigned int)info.idle;
    return 1;
}

int SystemParametersInfoA(int uAction, int uParam, int *pvParam, int fWinIni)
{
    XScreenSaverInfo info = { 0 };
    if (uAction != 114) /* SPI_GETSCREENSAVERRUNNING */
        return 0;
    *pvParam = ScreenSaverQuery(&info) && info.state == ScreenSaverOn;
    return 1;
}

int PostMessageA(long hwnd, int msg, int wParam, int lParam)
{
    if (hwnd == 0xFFFF && msg == 0x112 && wParam == 0xF170 && lParam == 2)
        fprintf(stderr, "monitor off\n");
    return 1;
}

int LockWorkStation(void)
{
    fprintf(stderr, "workstation locked\n");
    return 1;
}

int RegisterHotKey(long hwnd, int id, int modifiers, int vk)
{
    fprintf(stderr, "hotkey %d registered: modifiers %d, key %d\n", id, modifiers, vk);
    return 1;
}

int UnregisterHotKey(long hwnd, int id)
{
    fprintf(stderr, "hotkey %d unregistered\n", id);
    return 1;
}

long FindWindowExA(long parent, long after, const char *className, const char *title)
{
    return 0;
}

long ShowWindow(long hwnd, long cmdShow)
{
    return 0;
}
