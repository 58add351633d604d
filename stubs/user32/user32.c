/*
 * Stand-in for the Windows user32 DLL, built as libuser32.so for Mono's `Declare ... Lib "user32"`.
 * It does the work of the user32 functions that the program calls on the X server (Xvfb):
 * hotkeys are key grabs on the root window, and a pressed hotkey reaches the window that
 * registered it as WM_HOTKEY, posted the way Mono's Windows Forms takes posted messages
 * (a ClientMessage of type "_SWF_PostMessageAtom" sent to the form's Handle). Windows are the
 * applications' own top-level windows: under each child of the root window, the window that
 * carries WM_STATE (a window manager sets it on each window it manages, inside a frame of its
 * own), or, where no window manager runs, that child of the root window itself. Hiding a window
 * withdraws it, so that a window manager lets go of it and its frame, and showing maps it again.
 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/keysym.h>
#include <X11/extensions/XRes.h>
#include <poll.h>
#include <pthread.h>
#include <stdlib.h>
#include <string.h>

#define WM_HOTKEY 0x312
#define MOD_ALT 0x1
#define MOD_CONTROL 0x2
#define MOD_SHIFT 0x4
#define MOD_WIN 0x8
#define SW_HIDE 0
#define MAX_HOTKEYS 64

typedef int (*WNDENUMPROC)(void *hwnd, void *lParam);

struct hotkey { Window hwnd; int id, vk, used; KeyCode keycode; unsigned int mods; };

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static Display *dpy;
static Atom wm_state;
static struct hotkey hotkeys[MAX_HOTKEYS];
static XErrorHandler previous_handler;
static int request_failed;

/* Errors on this library's own connection (a key that another client holds, a window that is
 * gone) fail the call that made them; other connections keep their own handler. */
static int on_error(Display *d, XErrorEvent *e)
{
    if (d == dpy) {
        request_failed = 1;
        return 0;
    }
    return previous_handler ? previous_handler(d, e) : 0;
}

/* Lock Caps Lock and Num Lock out of the comparison, so a hotkey works whichever is on. */
static const unsigned int lock_masks[] = { 0, LockMask, Mod2Mask, LockMask | Mod2Mask };

static void deliver(XKeyEvent *key)
{
    unsigned int mods = key->state & (ControlMask | Mod1Mask | ShiftMask | Mod4Mask);
    for (int i = 0; i < MAX_HOTKEYS; i++) {
        struct hotkey *h = &hotkeys[i];
        if (!h->used || h->keycode != key->keycode || h->mods != mods)
            continue;
        XEvent ev;
        memset(&ev, 0, sizeof ev);
        ev.xclient.type = ClientMessage;
        ev.xclient.window = h->hwnd;
        ev.xclient.message_type = XInternAtom(dpy, "_SWF_PostMessageAtom", False);
        ev.xclient.format = 32;
        ev.xclient.data.l[0] = (long)h->hwnd;
        ev.xclient.data.l[1] = WM_HOTKEY;
        ev.xclient.data.l[2] = h->id;
        ev.xclient.data.l[3] = (long)((h->vk << 16) | (h->mods & 0xffff));
        XSendEvent(dpy, h->hwnd, False, 0, &ev);
        XFlush(dpy);
        return;
    }
}

static void *listen_for_hotkeys(void *unused)
{
    struct pollfd fd = { ConnectionNumber(dpy), POLLIN, 0 };
    for (;;) {
        poll(&fd, 1, 100);
        pthread_mutex_lock(&lock);
        while (XPending(dpy)) {
            XEvent ev;
            XNextEvent(dpy, &ev);
            if (ev.type == KeyPress)
                deliver(&ev.xkey);
        }
        pthread_mutex_unlock(&lock);
    }
    return unused;
}

/* Takes the lock and gives the connection, opened with its listener thread on first use. */
static Display *display(void)
{
    pthread_mutex_lock(&lock);
    if (!dpy && (dpy = XOpenDisplay(NULL))) {
        pthread_t thread;
        previous_handler = XSetErrorHandler(on_error);
        wm_state = XInternAtom(dpy, "WM_STATE", False);
        pthread_create(&thread, NULL, listen_for_hotkeys, NULL);
        pthread_detach(thread);
    }
    if (!dpy)
        pthread_mutex_unlock(&lock);
    return dpy;
}

static int finish(int result)
{
    XSync(dpy, False);
    if (request_failed)
        result = 0;
    request_failed = 0;
    pthread_mutex_unlock(&lock);
    return result;
}

static int has_wm_state(Window w)
{
    Atom type = None;
    int format;
    unsigned long count, after;
    unsigned char *data = NULL;
    XGetWindowProperty(dpy, w, wm_state, 0, 0, False, AnyPropertyType, &type, &format, &count, &after, &data);
    if (data)
        XFree(data);
    return type != None;
}

/* The window in the tree under w, w included, that carries WM_STATE, or None. */
static Window managed_window(Window w)
{
    Window root, parent, *children = NULL, found = None;
    unsigned int count = 0;
    if (has_wm_state(w))
        return w;
    if (XQueryTree(dpy, w, &root, &parent, &children, &count))
        for (unsigned int i = 0; i < count && !found; i++)
            found = managed_window(children[i]);
    if (children)
        XFree(children);
    return found;
}

/* The application's window for a child of the root window. */
static Window application_window(Window top)
{
    Window managed = managed_window(top);
    return managed ? managed : top;
}

static KeySym keysym_of(int vk)
{
    if (vk >= 'A' && vk <= 'Z') return XK_a + (vk - 'A');
    if (vk >= '0' && vk <= '9') return XK_0 + (vk - '0');
    if (vk >= 96 && vk <= 105) return XK_KP_0 + (vk - 96);
    switch (vk) {
    case 8: return XK_BackSpace;
    case 13: return XK_Return;
    case 37: return XK_Left;
    case 38: return XK_Up;
    case 39: return XK_Right;
    case 40: return XK_Down;
    case 107: return XK_KP_Add;
    case 109: return XK_KP_Subtract;
    }
    return NoSymbol;
}

static void grab(KeyCode keycode, unsigned int mods, int take)
{
    Window root = DefaultRootWindow(dpy);
    for (int i = 0; i < 4; i++) {
        if (take)
            XGrabKey(dpy, keycode, mods | lock_masks[i], root, False, GrabModeAsync, GrabModeAsync);
        else
            XUngrabKey(dpy, keycode, mods | lock_masks[i], root);
    }
}

int RegisterHotKey(void *hwnd, int id, unsigned int fsModifiers, unsigned int vk)
{
    if (!display())
        return 0;
    KeySym sym = keysym_of(vk);
    KeyCode keycode = sym == NoSymbol ? 0 : XKeysymToKeycode(dpy, sym);
    unsigned int mods = (fsModifiers & MOD_ALT ? Mod1Mask : 0) | (fsModifiers & MOD_CONTROL ? ControlMask : 0) |
                        (fsModifiers & MOD_SHIFT ? ShiftMask : 0) | (fsModifiers & MOD_WIN ? Mod4Mask : 0);
    int free_slot = -1;
    for (int i = 0; i < MAX_HOTKEYS; i++) {
        if (hotkeys[i].used && hotkeys[i].keycode == keycode && hotkeys[i].mods == mods)
            keycode = 0; /* as on Windows, a key already registered can't be taken again */
        else if (!hotkeys[i].used && free_slot < 0)
            free_slot = i;
    }
    if (!keycode || free_slot < 0)
        return finish(0);
    grab(keycode, mods, 1);
    XSync(dpy, False);
    if (request_failed)
        return finish(0);
    hotkeys[free_slot] = (struct hotkey){ (Window)hwnd, id, (int)vk, 1, keycode, mods };
    return finish(1);
}

int UnregisterHotKey(void *hwnd, int id)
{
    int found = 0;
    if (!display())
        return 0;
    for (int i = 0; i < MAX_HOTKEYS; i++) {
        if (hotkeys[i].used && hotkeys[i].hwnd == (Window)hwnd && hotkeys[i].id == id) {
            grab(hotkeys[i].keycode, hotkeys[i].mods, 0);
            hotkeys[i].used = 0;
            found = 1;
        }
    }
    return finish(found);
}

int EnumWindows(WNDENUMPROC callback, void *lParam)
{
    Window root, parent, *children = NULL;
    unsigned int count = 0;
    if (!display())
        return 0;
    int ok = XQueryTree(dpy, DefaultRootWindow(dpy), &root, &parent, &children, &count);
    for (unsigned int i = 0; ok && i < count; i++)
        children[i] = application_window(children[i]);
    finish(0);
    if (!ok)
        return 0;
    /* The callback runs without the lock, so it may call back into this library. */
    for (unsigned int i = 0; i < count; i++)
        if (!callback((void *)children[i], lParam))
            break;
    if (children)
        XFree(children);
    return 1;
}

unsigned int GetWindowThreadProcessId(void *hwnd, unsigned int *lpdwProcessId)
{
    XResClientIdSpec spec = { (XID)hwnd, XRES_CLIENT_ID_PID_MASK };
    XResClientIdValue *ids = NULL;
    long count = 0;
    pid_t pid = -1;
    if (!display())
        return 0;
    if (XResQueryClientIds(dpy, 1, &spec, &count, &ids) == Success) {
        for (long i = 0; i < count && pid < 0; i++)
            pid = XResGetClientPid(&ids[i]);
        XResClientIdsDestroy(count, ids);
    }
    if (pid < 0)
        pid = 0;
    if (lpdwProcessId)
        *lpdwProcessId = (unsigned int)pid;
    return finish((unsigned int)pid);
}

int IsWindowVisible(void *hwnd)
{
    XWindowAttributes attributes;
    if (!display())
        return 0;
    int visible = XGetWindowAttributes(dpy, (Window)hwnd, &attributes) && attributes.map_state == IsViewable;
    return finish(visible);
}

int ShowWindow(void *hwnd, int nCmdShow)
{
    int was_visible = IsWindowVisible(hwnd);
    if (!display())
        return 0;
    if (nCmdShow == SW_HIDE)
        XWithdrawWindow(dpy, (Window)hwnd, DefaultScreen(dpy));
    else
        XMapWindow(dpy, (Window)hwnd);
    finish(1);
    return was_visible;
}

void *GetForegroundWindow(void)
{
    Window focus, root, parent, *children;
    unsigned int count;
    int revert;
    if (!display())
        return NULL;
    XGetInputFocus(dpy, &focus, &revert);
    if (focus == None || focus == PointerRoot)
        focus = 0;
    /* The focus may be a child window, or a window manager's frame: the window that the user
     * sees is the application's window that holds it. */
    while (focus && !has_wm_state(focus) && XQueryTree(dpy, focus, &root, &parent, &children, &count)) {
        if (children)
            XFree(children);
        if (parent == root) {
            focus = application_window(focus);
            break;
        }
        focus = parent;
    }
    finish(0);
    return (void *)focus;
}

int GetWindowText(void *hwnd, char *lpString, int nMaxCount)
{
    char *name = NULL;
    int length = 0;
    if (!display())
        return 0;
    if (XFetchName(dpy, (Window)hwnd, &name) && name && nMaxCount > 0) {
        strncpy(lpString, name, nMaxCount - 1);
        lpString[nMaxCount - 1] = '\0';
        length = (int)strlen(lpString);
    } else if (nMaxCount > 0) {
        lpString[0] = '\0';
    }
    if (name)
        XFree(name);
    return finish(length);
}
