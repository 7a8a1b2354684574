/* Stand-in for Windows' user32.dll (and kernel32's GetModuleHandle): the members the keyboard
   drivers (004_CyvoRia/KeyboardDriver) and the on-screen keyboards declare, for running under Mono
   on Linux (see build.sh). Called members only. It does for the callers what Windows does:
   - low-level keyboard hooks (SetWindowsHookEx WH_KEYBOARD_LL) are kept in a chain, newest first;
     CallNextHookEx passes an event on to the next older hook;
   - keybd_event and SendInput run the chain synchronously for each event, with LLKHF_INJECTED set,
     and a key-down that no hook swallowed goes to the foreground application;
   - keys pressed and released on the X keyboard go through the chain too, as Windows' keyboard
     device does: Mono's Windows Forms reads X events on its UI thread with libX11's XNextEvent,
     which build.sh routes to win32_XNextEvent below; a key event goes to the hooks that thread
     installed (not injected) and, unless one swallows it, on to the Mono window it was typed into;
   - GetKeyState answers from the keys that passed the hooks;
   - SendMessage(WM_NCLBUTTONDOWN, HTCAPTION) moves the window's top-level X window with the
     pointer until the left button is released (libX11 opened at run time).
   The foreground application is a plain text: a key-down it receives adds the character the key
   types (KEYEVENTF_UNICODE: that character; Backspace removes the last character; Enter adds a
   newline). If the environment variable WIN32_FOREGROUND_TEXT names a file, that file is the
   application's text (read, changed and written back on every key, so deleting it starts afresh);
   otherwise each key it receives is written as a line to standard output. */
#include <dlfcn.h>
#include <pthread.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

typedef intptr_t (*HOOKPROC)(int nCode, intptr_t wParam, intptr_t lParam);

#define WH_KEYBOARD_LL 13
#define WM_KEYDOWN 0x100
#define WM_KEYUP 0x101
#define WM_SYSKEYDOWN 0x104
#define WM_SYSKEYUP 0x105
#define KEYEVENTF_EXTENDEDKEY 1
#define KEYEVENTF_KEYUP 2
#define KEYEVENTF_UNICODE 4
#define LLKHF_EXTENDED 0x01
#define LLKHF_INJECTED 0x10
#define LLKHF_UP 0x80
#define VK_PACKET 0xE7

typedef struct { uint32_t vkCode, scanCode, flags, time; uintptr_t dwExtraInfo; } KBDLLHOOKSTRUCT;
typedef struct { uint16_t wVk, wScan; uint32_t dwFlags, time; uintptr_t dwExtraInfo; } KEYBDINPUT;
typedef struct { uint32_t type; union { KEYBDINPUT ki; struct { int32_t dx, dy; uint32_t data, flags, time; uintptr_t extra; } mi; } u; } INPUT;

/* ---- hooks ---- */
#define MAXHOOKS 64
static struct { intptr_t id; HOOKPROC proc; pthread_t thread; } hooks[MAXHOOKS];
static int nhooks;
static intptr_t lastid = 0x4B00;
/* The hook whose procedure is running (innermost event), so CallNextHookEx knows what is next;
   for a key of the X keyboard only the hooks of the thread reading it are called. */
static intptr_t current[64];
static int own_thread_only[64];
static int depth;

intptr_t SetWindowsHookEx(int idHook, HOOKPROC lpfn, intptr_t hMod, uint32_t dwThreadId) {
    (void)hMod; (void)dwThreadId;
    if (idHook != WH_KEYBOARD_LL || !lpfn || nhooks == MAXHOOKS) return 0;
    hooks[nhooks].id = ++lastid; hooks[nhooks].proc = lpfn; hooks[nhooks].thread = pthread_self(); nhooks++;
    return lastid;
}

int UnhookWindowsHookEx(intptr_t hhk) {
    for (int i = 0; i < nhooks; i++)
        if (hooks[i].id == hhk) {
            memmove(&hooks[i], &hooks[i + 1], (size_t)(nhooks - i - 1) * sizeof hooks[0]);
            nhooks--;
            return 1;
        }
    return 0;
}

/* Calls the newest hook older than `below` (hooks are stored oldest first); 0 when none is left. */
static intptr_t call_from(intptr_t below, int nCode, intptr_t wParam, intptr_t lParam) {
    for (int i = nhooks - 1; i >= 0; i--)
        if (hooks[i].id < below && (!own_thread_only[depth - 1] || pthread_equal(hooks[i].thread, pthread_self()))) {
            intptr_t saved = current[depth - 1], r;
            current[depth - 1] = hooks[i].id;
            r = hooks[i].proc(nCode, wParam, lParam);
            current[depth - 1] = saved;
            return r;
        }
    return 0;
}

intptr_t CallNextHookEx(intptr_t hhk, int nCode, intptr_t wParam, intptr_t lParam) {
    (void)hhk;
    if (depth == 0) return 0;
    return call_from(current[depth - 1], nCode, wParam, lParam);
}

/* ---- key state ---- */
static uint8_t keystate[256];

short GetKeyState(int nVirtKey) {
    uint8_t s = keystate[nVirtKey & 0xFF];
    return (short)(((s & 0x80) ? 0x8000 : 0) | (s & 1));
}

static int down(int vk) { return keystate[vk] & 0x80; }

static void set_state(int vk, int isdown) {
    int generic = (vk == 0xA0 || vk == 0xA1) ? 0x10 : (vk == 0xA2 || vk == 0xA3) ? 0x11 : (vk == 0xA4 || vk == 0xA5) ? 0x12 : 0;
    if (isdown) {
        if (!(keystate[vk] & 0x80)) keystate[vk] ^= 1;
        keystate[vk] |= 0x80;
        if (generic) keystate[generic] |= 0x80;
    } else {
        keystate[vk] &= 0x7F;
        if (generic) {
            int l = generic == 0x10 ? 0xA0 : generic == 0x11 ? 0xA2 : 0xA4;
            if (!down(l) && !down(l + 1)) keystate[generic] &= 0x7F;
        }
    }
}

/* ---- the foreground application ---- */
/* The character a key types on a US keyboard with the Shift and Caps Lock state given; 0 none. */
static int us_char(int vk, int shift, int caps) {
    static const char *oem = ";=,-./`", *oemshift = ":+<_>?~", *br = "[\\]'", *brshift = "{|}\"";
    static const char *digshift = ")!@#$%^&*(";
    if (vk >= 'A' && vk <= 'Z') return (shift ^ caps) ? vk : vk + 32;
    if (vk >= '0' && vk <= '9') return shift ? digshift[vk - '0'] : vk;
    if (vk >= 0x60 && vk <= 0x69) return '0' + vk - 0x60;
    if (vk >= 0xBA && vk <= 0xC0) return shift ? oemshift[vk - 0xBA] : oem[vk - 0xBA];
    if (vk >= 0xDB && vk <= 0xDE) return shift ? brshift[vk - 0xDB] : br[vk - 0xDB];
    if (vk == 0x20) return ' ';
    if (vk == 0x0D) return '\n';
    if (vk == 0x09) return '\t';
    if (vk == 0x08) return '\b';
    return 0;
}

static int key_char(int vk) { return us_char(vk, down(0x10) != 0, keystate[0x14] & 1); }

static int utf8_put(char *out, unsigned c) {
    if (c < 0x80) { out[0] = (char)c; return 1; }
    if (c < 0x800) { out[0] = (char)(0xC0 | c >> 6); out[1] = (char)(0x80 | (c & 0x3F)); return 2; }
    if (c < 0x10000) { out[0] = (char)(0xE0 | c >> 12); out[1] = (char)(0x80 | ((c >> 6) & 0x3F)); out[2] = (char)(0x80 | (c & 0x3F)); return 3; }
    out[0] = (char)(0xF0 | c >> 18); out[1] = (char)(0x80 | ((c >> 12) & 0x3F)); out[2] = (char)(0x80 | ((c >> 6) & 0x3F)); out[3] = (char)(0x80 | (c & 0x3F));
    return 4;
}

static unsigned high_surrogate;

static void receive(unsigned c) {
    const char *path = getenv("WIN32_FOREGROUND_TEXT");
    char u[5] = {0};
    if (c >= 0xD800 && c < 0xDC00) { high_surrogate = c; return; }
    if (c >= 0xDC00 && c < 0xE000 && high_surrogate) c = 0x10000 + ((high_surrogate - 0xD800) << 10) + (c - 0xDC00);
    high_surrogate = 0;
    if (c != '\b') u[utf8_put(u, c)] = 0;
    if (!path || !*path) {
        printf("user32 stand-in: the foreground application received \"%s\"\n", c == '\b' ? "{BACKSPACE}" : c == '\n' ? "{ENTER}" : u);
        fflush(stdout);
        return;
    }
    size_t len = 0, cap = 4096;
    char *text = malloc(cap);
    FILE *f = fopen(path, "rb");
    if (f) {
        size_t n;
        while ((n = fread(text + len, 1, cap - len, f)) > 0) {
            len += n;
            if (len == cap) text = realloc(text, cap *= 2);
        }
        fclose(f);
    }
    if (c == '\b') {
        while (len > 0 && ((unsigned char)text[len - 1] & 0xC0) == 0x80) len--;
        if (len > 0) len--;
    } else {
        if (len + 5 > cap) text = realloc(text, cap += 8);
        memcpy(text + len, u, strlen(u)); len += strlen(u);
    }
    f = fopen(path, "wb");
    if (f) { fwrite(text, 1, len, f); fclose(f); }
    free(text);
}

/* Runs the hook chain for one key event (vk already a left/right key); nonzero when a hook swallowed
   it. A key that passes updates the key state. */
static intptr_t run_hooks(int vk, int scan, uint32_t flags, uintptr_t extra, int injected) {
    KBDLLHOOKSTRUCT info;
    int up = (flags & KEYEVENTF_KEYUP) != 0, msg;
    if (vk == 0xA4 || vk == 0xA5) msg = up ? WM_KEYUP : WM_SYSKEYDOWN;
    else if (down(0x12) && !down(0x11)) msg = up ? WM_SYSKEYUP : WM_SYSKEYDOWN;
    else msg = up ? WM_KEYUP : WM_KEYDOWN;
    info.vkCode = (uint32_t)vk; info.scanCode = (uint32_t)scan; info.time = 0; info.dwExtraInfo = extra;
    info.flags = (injected ? LLKHF_INJECTED : 0) | (up ? LLKHF_UP : 0) | ((flags & KEYEVENTF_EXTENDEDKEY) ? LLKHF_EXTENDED : 0);
    intptr_t r = 0;
    if (depth < 64) {
        own_thread_only[depth] = !injected;
        current[depth++] = INTPTR_MAX;
        r = call_from(INTPTR_MAX, 0, msg, (intptr_t)&info);
        depth--;
    }
    if (r == 0 && vk != VK_PACKET) set_state(vk, !up);
    return r;
}

/* One injected keyboard event: through the hook chain, then (a key-down nobody swallowed) to the
   foreground application. */
static void key_event(int vk, int scan, uint32_t flags, uintptr_t extra) {
    if (flags & KEYEVENTF_UNICODE) vk = VK_PACKET;
    else if (vk >= 0x10 && vk <= 0x12) vk = 0xA0 + 2 * (vk - 0x10); /* hooks see left/right keys */
    vk &= 0xFF;
    if (run_hooks(vk, scan, flags, extra, 1) != 0 || (flags & KEYEVENTF_KEYUP)) return;
    int c = vk == VK_PACKET ? scan : key_char(vk);
    if (c) receive((unsigned)c);
}

void keybd_event(uint8_t bVk, uint8_t bScan, uint32_t dwFlags, uintptr_t dwExtraInfo) {
    key_event(bVk, bScan, dwFlags, dwExtraInfo);
}

uint32_t SendInput(uint32_t nInputs, const void *pInputs, int cbSize) {
    uint32_t i;
    for (i = 0; i < nInputs; i++) {
        const INPUT *in = (const INPUT *)((const char *)pInputs + (size_t)i * (size_t)cbSize);
        if (in->type == 1) key_event(in->u.ki.wVk, in->u.ki.wScan, in->u.ki.dwFlags, in->u.ki.dwExtraInfo);
    }
    return i;
}

/* kernel32: every module asked for is "loaded"; one handle stands for all. */
intptr_t GetModuleHandle(const void *lpModuleName) { (void)lpModuleName; return 0x400000; }

/* ---- the X keyboard and windows, through libX11 opened at run time ---- */
typedef struct {
    int type; unsigned long serial; int send_event; void *display;
    unsigned long window, root, subwindow, time;
    int x, y, x_root, y_root; unsigned state, keycode; int same_screen;
} XKeyEvent;
typedef union { int type; XKeyEvent xkey; long pad[24]; } XEvent;
#define KeyPress 2
#define KeyRelease 3

static void *x11(const char *name) {
    static void *lib;
    if (!lib) lib = dlopen("libX11.so.6", RTLD_LAZY);
    return lib ? dlsym(lib, name) : NULL;
}

/* The virtual-key code of an X key (0: a key the hooks are not shown). Keys are told apart by their
   keysym without modifiers; the number pad's by the one its Num Lock state gives. */
static int x_vk(XKeyEvent *e) {
    static const unsigned long named[][2] = {{0xff08, 0x08}, {0xff09, 0x09}, {0xff0d, 0x0D}, {0xff8d, 0x0D},
        {0xff14, 0x91}, {0xff7f, 0x90}, {0xffe5, 0x14}, {0xffe1, 0xA0}, {0xffe2, 0xA1}, {0xffe3, 0xA2},
        {0xffe4, 0xA3}, {0xffe9, 0xA4}, {0xffea, 0xA5}};
    static unsigned long (*lookup)(XKeyEvent *, int);
    static int (*lookup_string)(XKeyEvent *, char *, int, unsigned long *, void *);
    if (!lookup) { lookup = x11("XLookupKeysym"); lookup_string = x11("XLookupString"); }
    unsigned long ks = lookup(e, 0), pad = 0;
    char buf[8];
    if (ks >= 0xff80 && ks <= 0xffb9) lookup_string(e, buf, sizeof buf, &pad, NULL);
    if (pad >= 0xffb0 && pad <= 0xffb9) return 0x60 + (int)(pad - 0xffb0);
    if (pad >= 0xffaa && pad <= 0xffaf) return 0x6A + (int)(pad - 0xffaa);
    if (ks && ks < 0x80)
        for (int vk = 0x20; vk <= 0xDE; vk++)
            if (us_char(vk, 0, 0) == (int)ks) return vk;
    if (ks >= 0xffbe && ks <= 0xffc9) return 0x70 + (int)(ks - 0xffbe);
    for (size_t i = 0; i < sizeof named / sizeof named[0]; i++)
        if (named[i][0] == ks) return (int)named[i][1];
    return 0;
}

/* libX11's XNextEvent as Mono's Windows Forms calls it (routed here by build.sh): a key of the X
   keyboard first goes through the hook chain; one a hook swallowed becomes an event Mono ignores. */
int win32_XNextEvent(void *display, XEvent *ev) {
    static int (*next)(void *, XEvent *);
    if (!next) next = x11("XNextEvent");
    int r = next(display, ev), vk;
    if ((ev->type == KeyPress || ev->type == KeyRelease) && nhooks > 0 && (vk = x_vk(&ev->xkey)) != 0
        && run_hooks(vk, (int)ev->xkey.keycode - 8, ev->type == KeyRelease ? KEYEVENTF_KEYUP : 0, 0, 0) != 0)
        ev->type = 0;
    return r;
}

/* The windows (modWindow in 004_CyvoRia): the foreground handle is the last one set; each window's
   long values (GWL_EXSTYLE and the like) are remembered per handle and index. */
static intptr_t foreground;
#define MAXLONGS 256
static struct { intptr_t hwnd; int index; int32_t value; } longs[MAXLONGS];
static int nlongs;

intptr_t GetForegroundWindow(void) { return foreground; }

int SetForegroundWindow(intptr_t hWnd) { foreground = hWnd; return hWnd != 0; }

int32_t GetWindowLong(intptr_t hWnd, int nIndex) {
    for (int i = 0; i < nlongs; i++)
        if (longs[i].hwnd == hWnd && longs[i].index == nIndex) return longs[i].value;
    return 0;
}

int32_t SetWindowLong(intptr_t hWnd, int nIndex, int32_t dwNewLong) {
    int i;
    for (i = 0; i < nlongs; i++)
        if (longs[i].hwnd == hWnd && longs[i].index == nIndex) break;
    if (i == nlongs) {
        if (nlongs == MAXLONGS) return 0;
        longs[nlongs].hwnd = hWnd; longs[nlongs].index = nIndex; longs[nlongs].value = 0; nlongs++;
    }
    int32_t old = longs[i].value;
    longs[i].value = dwNewLong;
    return old;
}

/* WM_NCLBUTTONDOWN on the caption: Windows' move loop, following the pointer until the left button
   is released. Other messages have no window system behind them here and answer 0. */
intptr_t SendMessage(intptr_t hWnd, unsigned Msg, intptr_t wParam, intptr_t lParam) {
    (void)lParam;
    static void *dpy;
    void *(*open_display)(const char *) = x11("XOpenDisplay");
    if (Msg != 0xA1 || wParam != 2 || !open_display || (!dpy && !(dpy = open_display(NULL)))) return 0;
    int (*query_tree)(void *, unsigned long, unsigned long *, unsigned long *, unsigned long **, unsigned *) = x11("XQueryTree");
    int (*query_pointer)(void *, unsigned long, unsigned long *, unsigned long *, int *, int *, int *, int *, unsigned *) = x11("XQueryPointer");
    int (*get_geometry)(void *, unsigned long, unsigned long *, int *, int *, unsigned *, unsigned *, unsigned *, unsigned *) = x11("XGetGeometry");
    int (*move_window)(void *, unsigned long, int, int) = x11("XMoveWindow");
    int (*flush)(void *) = x11("XFlush");
    int (*xfree)(void *) = x11("XFree");
    unsigned long top = (unsigned long)hWnd, root, parent, *children, rw, cw;
    unsigned n, w, h, bw, depth_, mask;
    int x, y, px, py, qx, qy, wx, wy;
    while (query_tree(dpy, top, &root, &parent, &children, &n) && parent != root) {
        if (children) xfree(children);
        top = parent;
    }
    if (children) xfree(children);
    if (!get_geometry(dpy, top, &rw, &x, &y, &w, &h, &bw, &depth_) || !query_pointer(dpy, root, &rw, &cw, &px, &py, &wx, &wy, &mask)) return 0;
    qx = px; qy = py;
    while (query_pointer(dpy, root, &rw, &cw, &qx, &qy, &wx, &wy, &mask) && (mask & 0x100)) {
        move_window(dpy, top, x + qx - px, y + qy - py);
        flush(dpy);
        usleep(10000);
    }
    move_window(dpy, top, x + qx - px, y + qy - py);
    flush(dpy);
    return 0;
}

int ReleaseCapture(void) { return 0; }
