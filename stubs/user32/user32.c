/* Stand-in for Windows' user32, written for ScreenDoc under Mono, which finds it as libuser32.so
   beside ScreenDoc.exe. GetAsyncKeyState reads the keyboard of the X server in $DISPLAY; the
   window calls are for other programs' windows, which Mono never reports, and do nothing. */
#include <X11/Xlib.h>
#include <X11/keysym.h>

static Display *display;
static char was_down[256], pressed[256];

static int key_down(const char *keys, KeySym sym)
{
    KeyCode code = XKeysymToKeycode(display, sym);
    return code && (keys[code / 8] & (1 << (code % 8)));
}

/* Knows Alt (18) and the letter and digit codes that Save can store. */
static int is_down(const char *keys, int vkey)
{
    if (vkey == 18)
        return key_down(keys, XK_Alt_L) || key_down(keys, XK_Alt_R);
    if (vkey >= '0' && vkey <= '9')
        return key_down(keys, XK_0 + (vkey - '0'));
    if (vkey >= 'A' && vkey <= 'Z')
        return key_down(keys, XK_a + (vkey - 'A'));
    return 0;
}

/* Returns Windows' SHORT: the high bit while the key is down, the low bit when it went down
   since the previous call for that key. Every call reads every key, so a key that goes down
   while another is asked for is not missed. */
short GetAsyncKeyState(int vkey)
{
    char keys[32];
    int vk, result;
    if (vkey < 0 || vkey > 255 || (!display && !(display = XOpenDisplay(NULL))))
        return 0;
    XQueryKeymap(display, keys);
    for (vk = 0; vk < 256; vk++) {
        int down = is_down(keys, vk);
        if (down && !was_down[vk])
            pressed[vk] = 1;
        was_down[vk] = down;
    }
    result = was_down[vkey] ? (pressed[vkey] ? -32767 : -32768) : pressed[vkey];
    pressed[vkey] = 0;
    return result;
}

int ShowWindow(int hwnd, int cmd) { return 0; }

int MoveWindow(void *hwnd, int x, int y, int width, int height, int repaint) { return 0; }

int GetWindowPlacement(int hwnd, void *placement) { return 0; }
