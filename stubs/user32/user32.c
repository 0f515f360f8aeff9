/* Stand-in for Windows' user32 over X11, loaded by Mono as libuser32.so for `Lib "user32"`.
 * It holds only the functions telrafen calls; a window handle is an X window id. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/keysym.h>
#include <pthread.h>
#include <stdlib.h>
#include <string.h>

static Display *dpy;

static Display *display(void)
{
    if (!dpy)
        dpy = XOpenDisplay(NULL);
    return dpy;
}

/* The first window below `parent` whose title is `title` and whose WM_CLASS name or class is
 * `cls`, searched through every level, so that a window manager's frames are looked into. */
static Window find(Window parent, const char *cls, const char *title)
{
    Window root, up, *kids, found = 0;
    unsigned int n, i;
    if (!XQueryTree(dpy, parent, &root, &up, &kids, &n))
        return 0;
    for (i = 0; i < n && !found; i++) {
        char *name = NULL;
        XClassHint hint = {NULL, NULL};
        if (XFetchName(dpy, kids[i], &name) && XGetClassHint(dpy, kids[i], &hint)
            && !strcmp(name, title) && (!strcmp(hint.res_name, cls) || !strcmp(hint.res_class, cls)))
            found = kids[i];
        XFree(name);
        XFree(hint.res_name);
        XFree(hint.res_class);
        if (!found)
            found = find(kids[i], cls, title);
    }
    XFree(kids);
    return found;
}

long FindWindowA(const char *cls, const char *title)
{
    if (!display())
        return 0;
    return find(DefaultRootWindow(dpy), cls, title);
}

/* Fills rect with left, top, right, bottom on the screen. */
long GetWindowRect(long hwnd, int *rect)
{
    XWindowAttributes attr;
    Window child;
    int x, y;
    if (!hwnd || !display() || !XGetWindowAttributes(dpy, hwnd, &attr))
        return 0;
    XTranslateCoordinates(dpy, hwnd, attr.root, 0, 0, &x, &y, &child);
    rect[0] = x;
    rect[1] = y;
    rect[2] = x + attr.width;
    rect[3] = y + attr.height;
    return 1;
}

long GetForegroundWindow(void)
{
    Window focus;
    int revert;
    if (!display())
        return 0;
    XGetInputFocus(dpy, &focus, &revert);
    return focus == PointerRoot ? 0 : focus;
}

int SetForegroundWindow(long hwnd)
{
    if (!hwnd || !display())
        return 0;
    XRaiseWindow(dpy, hwnd);
    XSetInputFocus(dpy, hwnd, RevertToParent, CurrentTime);
    XSync(dpy, False);
    return 1;
}

struct hotkey {
    Window hwnd;
    int id;
    unsigned int mods;
    KeySym sym;
};

/* Grabs the key on the root window over its own connection and posts WM_HOTKEY (0x312) to the
 * window on each press, as the ClientMessage that Mono hands to the window's WndProc. */
static void *watch(void *arg)
{
    struct hotkey *key = arg;
    Display *own = XOpenDisplay(NULL);
    XEvent ev;
    if (!own)
        return NULL;
    XGrabKey(own, XKeysymToKeycode(own, key->sym), key->mods, DefaultRootWindow(own), False,
             GrabModeAsync, GrabModeAsync);
    for (;;) {
        XNextEvent(own, &ev);
        if (ev.type != KeyPress)
            continue;
        XEvent msg;
        memset(&msg, 0, sizeof msg);
        msg.xclient.type = ClientMessage;
        msg.xclient.window = key->hwnd;
        msg.xclient.message_type = XInternAtom(own, "_SWF_PostMessageAtom", False);
        msg.xclient.format = 32;
        msg.xclient.data.l[0] = key->hwnd;
        msg.xclient.data.l[1] = 0x312;
        msg.xclient.data.l[2] = key->id;
        XSendEvent(own, key->hwnd, False, 0, &msg);
        XFlush(own);
    }
    return NULL;
}

int RegisterHotKey(int hwnd, int id, int modifiers, int vk)
{
    pthread_t thread;
    struct hotkey *key = malloc(sizeof *key);
    key->hwnd = hwnd;
    key->id = id;
    key->mods = (modifiers & 1 ? Mod1Mask : 0) | (modifiers & 2 ? ControlMask : 0)
              | (modifiers & 4 ? ShiftMask : 0) | (modifiers & 8 ? Mod4Mask : 0);
    key->sym = vk == 0x2D ? XK_Insert : (KeySym)vk;
    return pthread_create(&thread, NULL, watch, key) == 0;
}
