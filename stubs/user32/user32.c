/* Stand-in for keybd_event of the Windows user32.dll, which is not to be had on Linux: the program declares
   keybd_event(bVk As Byte, bScan As Byte, dwFlags As Byte, dwExtraInfo As Byte) and calls it to press Enter
   in a message box. Here the key is pressed (flags 0) or released (flag 2, KEYEVENTF_KEYUP) on the X display
   named by $DISPLAY through the XTest extension. bScan and dwExtraInfo are not used. Built as libuser32.so
   and mapped to "user32" by a Mono dllmap in the program's config. */
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <X11/extensions/XTest.h>

#define KEYEVENTF_KEYUP 0x02

/* Windows virtual-key code to X keysym; letters and digits share their codes with ASCII. */
static KeySym vk_to_keysym(unsigned char vk)
{
    switch (vk) {
    case 0x08: return XK_BackSpace;
    case 0x09: return XK_Tab;
    case 0x0D: return XK_Return;
    case 0x1B: return XK_Escape;
    case 0x20: return XK_space;
    }
    if ((vk >= '0' && vk <= '9') || (vk >= 'A' && vk <= 'Z'))
        return vk;
    return NoSymbol;
}

void keybd_event(unsigned char bVk, unsigned char bScan, unsigned char dwFlags, unsigned char dwExtraInfo)
{
    Display *dpy = XOpenDisplay(NULL);
    KeySym sym = vk_to_keysym(bVk);
    KeyCode code;

    (void)bScan;
    (void)dwExtraInfo;
    if (dpy == NULL)
        return;
    code = sym == NoSymbol ? 0 : XKeysymToKeycode(dpy, sym);
    if (code != 0) {
        XTestFakeKeyEvent(dpy, code, (dwFlags & KEYEVENTF_KEYUP) ? False : True, CurrentTime);
        XFlush(dpy);
    }
    XCloseDisplay(dpy);
}
