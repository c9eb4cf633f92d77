/* Stand-in for the Windows user32 function GetKeyState, for Linux: for the numeric keypad's
   virtual-key codes 96 to 105 it asks the X display whether the key is held. A held key gives
   a value with the high bit set, as on Windows; anything else, or no display, gives 0. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

short GetKeyState(int key)
{
    static Display *display;
    char keys[32];
    KeyCode code;

    if (key < 96 || key > 105 || (!display && !(display = XOpenDisplay(NULL))))
        return 0;
    code = XKeysymToKeycode(display, XK_KP_0 + key - 96);
    XQueryKeymap(display, keys);
    return code && keys[code / 8] >> code % 8 & 1 ? (short)0x8000 : 0;
}
