/* Stand-in for the one call SSCapture makes into the Windows DLL user32, which Mono lacks.
 * Built as libuser32.so, which Mono loads for Lib "user32" through LD_LIBRARY_PATH.
 * GetAsyncKeyState answers from the X server's real keyboard state (XQueryKeymap)
 * for the keys that frmMain polls: nonzero while the key is down. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

static Display *display;

static int down(const char *keys, KeySym sym)
{
    KeyCode code = XKeysymToKeycode(display, sym);
    return code != 0 && (keys[code / 8] & (1 << (code % 8)));
}

short GetAsyncKeyState(int vkey)
{
    char keys[32];
    KeySym sym, other = NoSymbol;

    if (vkey == 0x2C) sym = XK_Print;                       /* Keys.PrintScreen */
    else if (vkey >= 0x70 && vkey <= 0x7B) sym = XK_F1 + (vkey - 0x70); /* F1 to F12 */
    else if (vkey == 0x11) { sym = XK_Control_L; other = XK_Control_R; } /* ControlKey */
    else if (vkey == 0x10) { sym = XK_Shift_L; other = XK_Shift_R; }     /* ShiftKey */
    else if (vkey == 0x09) sym = XK_Tab;
    else return 0;

    if (display == NULL && (display = XOpenDisplay(NULL)) == NULL)
        return 0;
    XQueryKeymap(display, keys);
    if (down(keys, sym) || (other != NoSymbol && down(keys, other)))
        return (short)0x8000;
    return 0;
}
