/* Stand-in for Windows' user32.dll, built as libuser32.so: Mono loads it for the program's
 * Declare ... Lib "user32". GetAsyncKeyState answers from the keyboard of the X server on
 * $DISPLAY, for the virtual-key codes that the program names (Carattere in Module1);
 * GetDesktopWindow gives that server's root window. */
#include <X11/Xlib.h>
#include <X11/extensions/XInput2.h>
#include <X11/keysym.h>
#include <time.h>

static const struct { int vk; KeySym sym; } keys[] = {
    {8, XK_BackSpace}, {9, XK_Tab}, {13, XK_Return}, {19, XK_Pause}, {20, XK_Caps_Lock},
    {27, XK_Escape}, {32, XK_space}, {33, XK_Prior}, {34, XK_Next}, {35, XK_End}, {36, XK_Home},
    {37, XK_Left}, {38, XK_Up}, {39, XK_Right}, {40, XK_Down}, {44, XK_Print}, {45, XK_Insert},
    {46, XK_Delete}, {91, XK_Super_L}, {106, XK_KP_Multiply}, {107, XK_KP_Add},
    {109, XK_KP_Subtract}, {110, XK_KP_Decimal}, {111, XK_KP_Divide}, {144, XK_Num_Lock},
    {160, XK_Shift_L}, {161, XK_Shift_R}, {162, XK_Control_L}, {163, XK_Control_R},
    {164, XK_Alt_L}, {165, XK_Alt_R}, {165, XK_ISO_Level3_Shift}, {186, XK_egrave},
    {187, XK_plus}, {188, XK_comma}, {189, XK_minus}, {190, XK_period}, {191, XK_ugrave},
    {192, XK_ograve}, {219, XK_apostrophe}, {220, XK_backslash}, {221, XK_igrave},
    {222, XK_agrave}, {226, XK_less},
};

static Display *display;
static int xinput = -1;
/* Keys down now, and keys pressed since they were last asked for, by X key code. */
static char keymap[32], pressed[32];

static Display *open_display(void)
{
    int event, error, major = 2, minor = 0;
    if (display || !(display = XOpenDisplay(NULL)))
        return display;
    /* Raw key presses reach this connection whatever window has the focus. */
    if (XQueryExtension(display, "XInputExtension", &xinput, &event, &error) &&
        XIQueryVersion(display, &major, &minor) == Success) {
        unsigned char bits[XIMaskLen(XI_RawKeyPress)] = {0};
        XIEventMask mask = {XIAllMasterDevices, sizeof bits, bits};
        XISetMask(bits, XI_RawKeyPress);
        XISelectEvents(display, DefaultRootWindow(display), &mask, 1);
    }
    return display;
}

static void read_keyboard(void)
{
    static struct timespec read_at;
    struct timespec now;
    XEvent ev;
    /* One reading serves the calls of the next millisecond, so that a poll of every key asks
     * the server once, not once a key. */
    clock_gettime(CLOCK_MONOTONIC, &now);
    if ((now.tv_sec - read_at.tv_sec) * 1000000000L + now.tv_nsec - read_at.tv_nsec < 1000000L)
        return;
    read_at = now;
    XQueryKeymap(display, keymap);
    while (XPending(display)) {
        XNextEvent(display, &ev);
        if (ev.xcookie.type == GenericEvent && ev.xcookie.extension == xinput &&
            XGetEventData(display, &ev.xcookie)) {
            int code = ((XIRawEvent *)ev.xcookie.data)->detail;
            pressed[code / 8] |= 1 << (code % 8);
            XFreeEventData(display, &ev.xcookie);
        }
    }
}

/* A key pressed and released between two polls still shows as down once, so no tap is lost. */
static int is_down(KeySym sym)
{
    KeyCode code = XKeysymToKeycode(display, sym);
    int bit = 1 << (code % 8), down = code && ((keymap[code / 8] | pressed[code / 8]) & bit);
    pressed[code / 8] &= ~bit;
    return down;
}

short GetAsyncKeyState(int vk)
{
    KeySym sym = NoSymbol;
    unsigned i;
    if (!open_display())
        return 0;
    read_keyboard();
    if (vk >= '0' && vk <= '9')
        sym = XK_0 + vk - '0';
    else if (vk >= 'A' && vk <= 'Z')
        sym = XK_a + vk - 'A';
    else if (vk >= 96 && vk <= 105)
        sym = XK_KP_0 + vk - 96;
    else if (vk >= 112 && vk <= 123)
        sym = XK_F1 + vk - 112;
    if (sym != NoSymbol)
        return is_down(sym) ? (short)0x8000 : 0;
    for (i = 0; i < sizeof keys / sizeof keys[0]; i++)
        if (keys[i].vk == vk && is_down(keys[i].sym))
            return (short)0x8000;
    return 0;
}

void *GetDesktopWindow(void)
{
    return open_display() ? (void *)DefaultRootWindow(display) : NULL;
}
