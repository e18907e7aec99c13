/*
 * Stand-in for the Windows user32.dll and kernel32.dll calls of CrossPt, so that the program runs
 * under Mono on X11. Windows itself is not rebuilt: only the functions the code calls are here.
 *
 *   SetWindowsHookEx(WH_MOUSE_LL)  a thread polls the pointer (XQueryPointer, every 10 ms) and calls
 *                                  the hook with WM_MOUSEMOVE and the button messages.
 *   RegisterHotKey                 grabs the key on the root window, also with CapsLock and NumLock
 *                                  on, as Windows ignores them; a press is posted to hWnd as
 *                                  WM_HOTKEY through Mono's "_SWF_PostMessageAtom" client message.
 *   SetWindowPos(HWND_TOP)         raises hWnd's top-level window (the child of the root that holds
 *                                  it); the code calls it only so, with SWP_NOMOVE and SWP_NOSIZE.
 *   GetModuleHandle, CallNextHookEx, SetLayeredWindowAttributes
 *                                  answer only: Mono's Form keeps Opacity itself.
 *
 * Built and placed beside CrossPt.exe by build.sh; CrossPt.exe.config maps the DLL names here.
 */
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <pthread.h>
#include <stdint.h>
#include <time.h>
#include <unistd.h>

#define WH_MOUSE_LL 14
#define HC_ACTION 0
#define WM_HOTKEY 0x312
#define WM_MOUSEMOVE 0x200
#define MOD_ALT 1
#define MOD_CONTROL 2
#define MOD_SHIFT 4
#define MOD_MASK (ShiftMask | ControlMask | Mod1Mask)
#define MAX_HOTKEYS 32

typedef intptr_t (*HOOKPROC)(int code, intptr_t wParam, intptr_t lParam);

typedef struct {
    int32_t x, y;
    int32_t mouseData, flags, time;
    uintptr_t dwExtraInfo;
} MSLLHOOKSTRUCT;

typedef struct {
    int used;
    intptr_t hwnd;
    int id;
    unsigned int keycode, mask, modifiers, vk;
} HOTKEY;

/* Guards dpy, the hook and the hotkey table: the UI thread and the polling thread both use them. */
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static Display *dpy;
static HOOKPROC hook;
static HOTKEY hotkeys[MAX_HOTKEYS];
static int polling;
static int grab_failed;
static int (*old_handler)(Display *, XErrorEvent *);

/* X buttons 1, 2, 3 to the WM_xBUTTONDOWN messages; the UP message is one more. */
static const struct { unsigned int mask; int down; } buttons[] = {
    { Button1Mask, 0x201 }, { Button3Mask, 0x204 }, { Button2Mask, 0x207 },
};

static int active(void)
{
    int i;
    if (hook) return 1;
    for (i = 0; i < MAX_HOTKEYS; i++)
        if (hotkeys[i].used) return 1;
    return 0;
}

static void call_hook(HOOKPROC proc, int message, int x, int y)
{
    MSLLHOOKSTRUCT s = { x, y, 0, 0, (int32_t)(clock() / (CLOCKS_PER_SEC / 1000)), 0 };
    proc(HC_ACTION, message, (intptr_t)&s);
}

/* Runs while a hook or a hotkey is held; ends, and lets go of Mono, when neither is. */
static void *poll_thread(void *arg)
{
    Window root, child;
    int x, y, wx, wy, lastx = 0, lasty = 0, first = 1, i, b;
    unsigned int mask, lastmask = 0;
    (void)arg;
    for (;;) {
        pthread_mutex_lock(&lock);
        if (!active()) {
            polling = 0;
            pthread_mutex_unlock(&lock);
            return NULL;
        }
        while (XPending(dpy)) {
            XEvent ev;
            XNextEvent(dpy, &ev);
            if (ev.type != KeyPress) continue;
            for (i = 0; i < MAX_HOTKEYS; i++) {
                HOTKEY *h = &hotkeys[i];
                if (!h->used || h->keycode != ev.xkey.keycode || h->mask != (ev.xkey.state & MOD_MASK)) continue;
                XEvent msg = { 0 };
                msg.xclient.type = ClientMessage;
                msg.xclient.window = (Window)h->hwnd;
                msg.xclient.message_type = XInternAtom(dpy, "_SWF_PostMessageAtom", False);
                msg.xclient.format = 32;
                msg.xclient.data.l[0] = h->hwnd;
                msg.xclient.data.l[1] = WM_HOTKEY;
                msg.xclient.data.l[2] = h->id;
                msg.xclient.data.l[3] = (long)(h->modifiers | (h->vk << 16));
                XSendEvent(dpy, (Window)h->hwnd, False, NoEventMask, &msg);
                XFlush(dpy);
            }
        }
        HOOKPROC proc = hook;
        XQueryPointer(dpy, DefaultRootWindow(dpy), &root, &child, &x, &y, &wx, &wy, &mask);
        pthread_mutex_unlock(&lock);

        if (proc && !first) {
            if (x != lastx || y != lasty) call_hook(proc, WM_MOUSEMOVE, x, y);
            for (b = 0; b < 3; b++)
                if ((mask ^ lastmask) & buttons[b].mask)
                    call_hook(proc, buttons[b].down + ((mask & buttons[b].mask) ? 0 : 1), x, y);
        }
        first = 0;
        lastx = x;
        lasty = y;
        lastmask = mask;
        usleep(10000);
    }
}

/* Called with the lock held. */
static int start(void)
{
    pthread_t t;
    if (!dpy && !(dpy = XOpenDisplay(NULL))) return 0;
    if (!polling) {
        if (pthread_create(&t, NULL, poll_thread, NULL) != 0) return 0;
        pthread_detach(t);
        polling = 1;
    }
    return 1;
}

intptr_t GetModuleHandle(const char *moduleName)
{
    (void)moduleName;
    return (intptr_t)&hook;
}

intptr_t SetWindowsHookEx(int id, HOOKPROC lpfn, intptr_t hmod, int threadId)
{
    intptr_t ret = 0;
    (void)hmod;
    (void)threadId;
    if (id != WH_MOUSE_LL || !lpfn) return 0;
    pthread_mutex_lock(&lock);
    hook = lpfn;
    if (start()) ret = (intptr_t)&hook;
    else hook = NULL;
    pthread_mutex_unlock(&lock);
    return ret;
}

int UnhookWindowsHookEx(intptr_t hhk)
{
    pthread_mutex_lock(&lock);
    hook = NULL;
    pthread_mutex_unlock(&lock);
    return hhk != 0;
}

intptr_t CallNextHookEx(intptr_t hhk, int nCode, intptr_t wParam, intptr_t lParam)
{
    (void)hhk;
    (void)nCode;
    (void)wParam;
    (void)lParam;
    return 0;
}

int SetWindowPos(intptr_t hWnd, intptr_t hWndInsertAfter, int X, int Y, int cx, int cy, unsigned int uFlags)
{
    Window w = (Window)hWnd, root, parent, *children;
    unsigned int n;
    int ok = 0;
    (void)hWndInsertAfter;
    (void)X;
    (void)Y;
    (void)cx;
    (void)cy;
    (void)uFlags;
    /* The code calls this on the hook's moves, so the hook has opened dpy. */
    pthread_mutex_lock(&lock);
    while ((ok = XQueryTree(dpy, w, &root, &parent, &children, &n)) && parent != root) {
        if (children) XFree(children);
        w = parent;
    }
    if (ok) {
        if (children) XFree(children);
        XRaiseWindow(dpy, w);
        XFlush(dpy);
    }
    pthread_mutex_unlock(&lock);
    return ok != 0;
}

int SetLayeredWindowAttributes(intptr_t hWnd, int crKey, unsigned char bAlpha, int dwFlags)
{
    (void)hWnd;
    (void)crKey;
    (void)bAlpha;
    (void)dwFlags;
    return 1;
}

/* Errors of this connection only mark the grab as failed; any other goes on to Mono's handler. */
static int on_error(Display *d, XErrorEvent *e)
{
    if (d != dpy) return old_handler ? old_handler(d, e) : 0;
    grab_failed = 1;
    return 0;
}

/* Grabs or lets go of the key with its modifiers, alone and with CapsLock, NumLock or both. Called
 * with the lock held. */
static void grab(unsigned int keycode, unsigned int mask, int on)
{
    static const unsigned int locks[] = { 0, LockMask, Mod2Mask, LockMask | Mod2Mask };
    int i;
    for (i = 0; i < 4; i++) {
        if (on) XGrabKey(dpy, (int)keycode, mask | locks[i], DefaultRootWindow(dpy), True, GrabModeAsync, GrabModeAsync);
        else XUngrabKey(dpy, (int)keycode, mask | locks[i], DefaultRootWindow(dpy));
    }
}

static KeySym vk_to_keysym(unsigned int vk)
{
    if (vk >= '0' && vk <= '9') return XK_0 + (vk - '0');
    if (vk >= 'A' && vk <= 'Z') return XK_a + (vk - 'A');
    if (vk >= 0x70 && vk <= 0x87) return XK_F1 + (vk - 0x70);
    return NoSymbol;
}

int RegisterHotKey(intptr_t hWnd, int id, unsigned int fsModifiers, unsigned int vk)
{
    int i, slot = -1, ok = 0;
    unsigned int mask = 0, keycode;
    KeySym sym = vk_to_keysym(vk);
    if (sym == NoSymbol) return 0;
    if (fsModifiers & MOD_ALT) mask |= Mod1Mask;
    if (fsModifiers & MOD_CONTROL) mask |= ControlMask;
    if (fsModifiers & MOD_SHIFT) mask |= ShiftMask;

    pthread_mutex_lock(&lock);
    for (i = 0; i < MAX_HOTKEYS; i++) {
        if (hotkeys[i].used && hotkeys[i].hwnd == hWnd && hotkeys[i].id == id) goto done;
        if (!hotkeys[i].used && slot < 0) slot = i;
    }
    if (slot < 0 || !start()) goto done;
    keycode = XKeysymToKeycode(dpy, sym);
    if (!keycode) goto done;
    grab_failed = 0;
    old_handler = XSetErrorHandler(on_error);
    grab(keycode, mask, 1);
    XSync(dpy, False);
    XSetErrorHandler(old_handler);
    if (grab_failed) {
        grab(keycode, mask, 0);
        XFlush(dpy);
        goto done;
    }
    hotkeys[slot] = (HOTKEY){ 1, hWnd, id, keycode, mask, fsModifiers, vk };
    ok = 1;
done:
    pthread_mutex_unlock(&lock);
    return ok;
}

int UnregisterHotKey(intptr_t hWnd, int id)
{
    int i, ok = 0;
    pthread_mutex_lock(&lock);
    for (i = 0; i < MAX_HOTKEYS; i++) {
        HOTKEY *h = &hotkeys[i];
        if (!h->used || h->hwnd != hWnd || h->id != id) continue;
        grab(h->keycode, h->mask, 0);
        XFlush(dpy);
        h->used = 0;
        ok = 1;
    }
    pthread_mutex_unlock(&lock);
    return ok;
}
