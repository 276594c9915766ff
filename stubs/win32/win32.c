/* A stand-in for the Windows user32/gdi32/urlmon calls of ValdaTor under Mono on Linux,
 * backed by X11 (windows, focus, pointer, keys, pixels) and libgdiplus (HBITMAPs are GpBitmaps,
 * as Mono's Image.FromHbitmap expects). Window handles are X window ids; DC handles index a
 * small table below. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/Xatom.h>
#include <X11/keysym.h>
#include <dlfcn.h>
#include <pthread.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define API __attribute__((visibility("default")))
typedef unsigned int HWND32; /* X ids fit in 32 bits; VB passes Integer or IntPtr */

static Display *dpy;
static Window root;
static Atom a_net_name, a_wm_state, a_active, a_extents;
static pthread_mutex_t mu = PTHREAD_MUTEX_INITIALIZER;
static XErrorHandler prev_handler;

/* X errors on our own connection (e.g. a stale window id) are failures, never fatal;
 * errors on other connections (Mono's own) go to whoever handled them before us. */
static int on_error(Display *d, XErrorEvent *e)
{
    if (d == dpy) return 0;
    return prev_handler ? prev_handler(d, e) : 0;
}

static int enter(void)
{
    pthread_mutex_lock(&mu);
    if (!dpy) {
        if (!(dpy = XOpenDisplay(NULL))) { pthread_mutex_unlock(&mu); return 0; }
        root = DefaultRootWindow(dpy);
        a_net_name = XInternAtom(dpy, "_NET_WM_NAME", False);
        a_wm_state = XInternAtom(dpy, "WM_STATE", False);
        a_active = XInternAtom(dpy, "_NET_ACTIVE_WINDOW", False);
        a_extents = XInternAtom(dpy, "_NET_FRAME_EXTENTS", False);
    }
    XErrorHandler old = XSetErrorHandler(on_error); /* re-armed each call: Mono may replace it */
    if (old != on_error) prev_handler = old;
    return 1;
}
#define ENTER(fail) do { if (!enter()) return (fail); } while (0)
#define LEAVE(v) do { __typeof__(v) r_ = (v); pthread_mutex_unlock(&mu); return r_; } while (0)

/* ---- window tree helpers ---- */

static unsigned char *prop(Window w, Atom a, unsigned long *n)
{
    Atom type; int fmt; unsigned long after; unsigned char *data = NULL;
    *n = 0;
    if (XGetWindowProperty(dpy, w, a, 0, 65536, False, AnyPropertyType, &type, &fmt, n,
                           &after, &data) != Success || type == None) {
        if (data) XFree(data);
        return NULL;
    }
    return data;
}

static int has_prop(Window w, Atom a)
{
    unsigned long n; unsigned char *p = prop(w, a, &n);
    if (p) XFree(p);
    return p != NULL;
}

/* _NET_WM_NAME (UTF-8) or WM_NAME; NULL when the window carries neither. XFree the result. */
static char *title(Window w)
{
    unsigned long n; unsigned char *p = prop(w, a_net_name, &n);
    return (char *)(p ? p : prop(w, XA_WM_NAME, &n));
}

static int children(Window w, Window **kids, Window *parent)
{
    Window r, p = 0; unsigned int n = 0;
    *kids = NULL;
    if (!XQueryTree(dpy, w, &r, &p, kids, &n)) n = 0;
    if (parent) *parent = p;
    return (int)n; /* bottom-to-top stacking order */
}

/* The application window inside a child of the root: itself if it has WM_STATE or a title
 * (Mono without a window manager), else a WM_STATE descendant (a window manager's frame). */
static Window client_in(Window w, int depth)
{
    if (has_prop(w, a_wm_state)) return w;
    Window *k, found = 0; int n = children(w, &k, NULL);
    for (int i = n - 1; i >= 0 && !found && depth > 0; i--) found = client_in(k[i], depth - 1);
    if (k) XFree(k);
    return found;
}

static Window toplevel_of_rootchild(Window w)
{
    char *t = title(w);
    if (t) { XFree(t); return w; }
    Window c = client_in(w, 2);
    return c ? c : w;
}

static int matches(Window w, const char *cls, const char *cap)
{
    if (cap) {
        char *t = title(w);
        int ok = t && strcasecmp(t, cap) == 0; /* Windows compares captions case-insensitively */
        if (t) XFree(t);
        if (!ok) return 0;
    }
    if (cls && *cls) { /* "" = any class too: a plain VB Declare cannot pass Nothing under Mono */
        XClassHint ch = {0};
        if (!XGetClassHint(dpy, w, &ch)) return 0;
        int ok = strcasecmp(ch.res_class, cls) == 0 || strcasecmp(ch.res_name, cls) == 0;
        XFree(ch.res_name); XFree(ch.res_class);
        if (!ok) return 0;
    }
    return 1;
}

/* Last resort: any window in the tree carrying the caption (depth-first, top-most first). */
static Window search_tree(Window w, const char *cls, const char *cap)
{
    Window *k, found = 0; int n = children(w, &k, NULL);
    for (int i = n - 1; i >= 0 && !found; i--)
        found = matches(k[i], cls, cap) ? k[i] : search_tree(k[i], cls, cap);
    if (k) XFree(k);
    return found;
}

static int win_rect(Window w, int r[4]) /* screen rect, WM frame included like Windows */
{
    XWindowAttributes a; Window c; int x, y; unsigned long n;
    if (!XGetWindowAttributes(dpy, w, &a) || !XTranslateCoordinates(dpy, w, root, 0, 0, &x, &y, &c))
        return 0;
    long *fe = (long *)prop(w, a_extents, &n); /* left, right, top, bottom */
    long f[4] = {0, 0, 0, 0};
    if (fe && n == 4) memcpy(f, fe, sizeof f);
    if (fe) XFree(fe);
    r[0] = x - (int)f[0]; r[1] = y - (int)f[2];
    r[2] = x + a.width + (int)f[1]; r[3] = y + a.height + (int)f[3];
    return 1;
}

/* ---- user32 ---- */

API unsigned long FindWindowExA(HWND32 parent, HWND32 after, const char *cls, const char *cap)
{
    ENTER(0);
    Window p = parent ? parent : root, *k, found = 0;
    int n = children(p, &k, NULL), passed = !after;
    for (int i = n - 1; i >= 0 && !found; i--) {
        Window w = p == root ? toplevel_of_rootchild(k[i]) : k[i];
        if (!passed) { passed = w == after || k[i] == after; continue; }
        if (matches(w, cls, cap)) found = w;
    }
    if (k) XFree(k);
    if (!found && p == root && !after && cap) found = search_tree(root, cls, cap);
    LEAVE(found);
}
API unsigned long FindWindowEx(HWND32 p, HWND32 a, const char *c, const char *t) __attribute__((alias("FindWindowExA")));

API unsigned long FindWindowA(const char *cls, const char *cap) { return FindWindowExA(0, 0, cls, cap); }
API unsigned long FindWindow(const char *cls, const char *cap) __attribute__((alias("FindWindowA")));

API int GetWindowTextA(HWND32 hwnd, char *buf, int max)
{
    if (!buf || max <= 0) return 0;
    buf[0] = 0;
    ENTER(0);
    Window w = hwnd, parent, *k;
    char *t;
    /* Mono's Control.Handle is an untitled client window inside the titled one: climb to it. */
    while (!(t = title(w)) && w != root && w) {
        if (k = NULL, children(w, &k, &parent), k) XFree(k);
        w = parent;
    }
    int len = 0;
    if (t) { len = (int)strlen(t); if (len > max - 1) len = max - 1; memcpy(buf, t, len); XFree(t); }
    buf[len] = 0;
    LEAVE(len);
}
API int GetWindowText(HWND32 h, char *b, int m) __attribute__((alias("GetWindowTextA")));

API unsigned long GetDesktopWindow(void) { ENTER(0); LEAVE(root); }

API unsigned long GetForegroundWindow(void)
{
    ENTER(0);
    Window w = 0, parent, *k, rw, cw;
    unsigned long n; int rev, rx, ry, wx, wy; unsigned int mask;
    Window *act = (Window *)prop(root, a_active, &n); /* set by EWMH window managers */
    if (act) { if (n == 1) w = act[0]; XFree(act); }
    if (!w) {
        XGetInputFocus(dpy, &w, &rev);
        if (w == PointerRoot && XQueryPointer(dpy, root, &rw, &cw, &rx, &ry, &wx, &wy, &mask)) w = cw;
        if (w == PointerRoot) w = 0;
    }
    /* climb to the top-level, the same window FindWindow hands out */
    while (w && w != root && !has_prop(w, a_wm_state)) {
        if (k = NULL, children(w, &k, &parent), k) XFree(k);
        if (parent == root) { w = toplevel_of_rootchild(w); break; }
        w = parent;
    }
    LEAVE(w);
}

API int IsWindowVisible(HWND32 hwnd)
{
    XWindowAttributes a;
    ENTER(0);
    LEAVE(hwnd && XGetWindowAttributes(dpy, hwnd, &a) && a.map_state == IsViewable ? 1 : 0);
}

API int ShowWindow(HWND32 hwnd, int cmd)
{
    XWindowAttributes a;
    ENTER(0);
    if (!hwnd || !XGetWindowAttributes(dpy, hwnd, &a)) LEAVE(0);
    int was = a.map_state == IsViewable;
    if (cmd == 0) XUnmapWindow(dpy, hwnd);                                     /* SW_HIDE */
    else if (cmd == 2 || cmd == 6 || cmd == 7) XIconifyWindow(dpy, hwnd, DefaultScreen(dpy));
    else {
        XMapRaised(dpy, hwnd);
        if (cmd == 1 || cmd == 3 || cmd == 5 || cmd == 9 || cmd == 10) {       /* activating */
            XEvent ev = {0};
            ev.xclient.type = ClientMessage; ev.xclient.window = hwnd;
            ev.xclient.message_type = a_active; ev.xclient.format = 32;
            ev.xclient.data.l[0] = 2; ev.xclient.data.l[1] = CurrentTime;
            XSendEvent(dpy, root, False, SubstructureRedirectMask | SubstructureNotifyMask, &ev);
            XSync(dpy, False);
            if (XGetWindowAttributes(dpy, hwnd, &a) && a.map_state == IsViewable)
                XSetInputFocus(dpy, hwnd, RevertToParent, CurrentTime);
        }
    }
    XSync(dpy, False);
    LEAVE(was);
}

API int GetWindowRect(HWND32 hwnd, int *rect)
{
    ENTER(0);
    LEAVE(rect && win_rect(hwnd ? hwnd : root, rect));
}

API int GetCursorPos(int *pt)
{
    Window rw, cw; int rx, ry, wx, wy; unsigned int mask;
    ENTER(0);
    if (!pt || !XQueryPointer(dpy, root, &rw, &cw, &rx, &ry, &wx, &wy, &mask)) LEAVE(0);
    pt[0] = rx; pt[1] = ry;
    LEAVE(1);
}

API int ScreenToClient(HWND32 hwnd, int *pt)
{
    Window c; int x, y;
    ENTER(0);
    if (!pt || !hwnd || !XTranslateCoordinates(dpy, root, hwnd, pt[0], pt[1], &x, &y, &c)) LEAVE(0);
    pt[0] = x; pt[1] = y;
    LEAVE(1);
}

/* Virtual-key code to up to two X keysyms (left/right variants). */
static const struct { unsigned char vk; KeySym a, b; } keymap[] = {
    {0x08, XK_BackSpace, 0}, {0x09, XK_Tab, 0}, {0x0D, XK_Return, XK_KP_Enter},
    {0x10, XK_Shift_L, XK_Shift_R}, {0x11, XK_Control_L, XK_Control_R}, {0x12, XK_Alt_L, XK_Alt_R},
    {0x13, XK_Pause, 0}, {0x14, XK_Caps_Lock, 0}, {0x1B, XK_Escape, 0}, {0x20, XK_space, 0},
    {0x21, XK_Prior, 0}, {0x22, XK_Next, 0}, {0x23, XK_End, 0}, {0x24, XK_Home, 0},
    {0x25, XK_Left, 0}, {0x26, XK_Up, 0}, {0x27, XK_Right, 0}, {0x28, XK_Down, 0},
    {0x2C, XK_Print, 0}, {0x2D, XK_Insert, 0}, {0x2E, XK_Delete, 0},
    {0x5B, XK_Super_L, 0}, {0x5C, XK_Super_R, 0},
    {0xA0, XK_Shift_L, 0}, {0xA1, XK_Shift_R, 0}, {0xA2, XK_Control_L, 0},
    {0xA3, XK_Control_R, 0}, {0xA4, XK_Alt_L, 0}, {0xA5, XK_Alt_R, 0},
};

static int key_down(const char keys[32], KeySym ks)
{
    KeyCode kc = ks ? XKeysymToKeycode(dpy, ks) : 0;
    return kc && (keys[kc >> 3] & (1 << (kc & 7)));
}

/* High bit set (returned as a sign-extended SHORT) while the key or button is down. */
API int GetAsyncKeyState(int vkey)
{
    Window rw, cw; int rx, ry, wx, wy; unsigned int mask = 0; char keys[32];
    unsigned vk = (unsigned)vkey & 0xFF;
    KeySym a = 0, b = 0;
    ENTER(0);
    int down = 0;
    if (vk == 1 || vk == 2 || vk == 4 || vk == 5 || vk == 6) {
        XQueryPointer(dpy, root, &rw, &cw, &rx, &ry, &wx, &wy, &mask);
        unsigned m = vk == 1 ? Button1Mask : vk == 2 ? Button3Mask : vk == 4 ? Button2Mask
                   : vk == 5 ? Button4Mask : Button5Mask;
        down = (mask & m) != 0;
    } else {
        if (vk >= '0' && vk <= '9') a = vk;                     /* XK_0..XK_9 */
        else if (vk >= 'A' && vk <= 'Z') a = XK_a + (vk - 'A');
        else if (vk >= 0x60 && vk <= 0x69) a = XK_KP_0 + (vk - 0x60);
        else if (vk >= 0x70 && vk <= 0x87) a = XK_F1 + (vk - 0x70);
        else for (size_t i = 0; i < sizeof keymap / sizeof *keymap; i++)
            if (keymap[i].vk == vk) { a = keymap[i].a; b = keymap[i].b; break; }
        if (a) { XQueryKeymap(dpy, keys); down = key_down(keys, a) || key_down(keys, b); }
    }
    LEAVE(down ? (int)(short)0x8000 : 0);
}

API int RegisterHotKey(void *hwnd, int id, int mods, int vk) { (void)hwnd; (void)id; (void)mods; (void)vk; return 1; }
API int UnregisterHotKey(void *hwnd, int id) { (void)hwnd; (void)id; return 1; }

/* ---- urlmon ---- */
API int CoInternetSetFeatureEnabled(int feature, unsigned flags, int enable) { (void)feature; (void)flags; (void)enable; return 0; }

/* ---- gdi32: DCs and bitmaps ---- */

typedef struct Bmp { void *gp; uint32_t *px; int w, h; struct Bmp *next; } Bmp;
static Bmp *bitmaps;
static char stock_bitmap; /* what a fresh memory DC holds, like Windows' 1x1 stock bitmap */
#define MAXDC 64
#define DCBASE 0x0DC00
static struct { int used; Window win; void *obj; } dcs[MAXDC];

static int (*gp_scan0)(int, int, int, int, void *, void **);
static int (*gp_dispose)(void *);
static int (*gp_startup)(uintptr_t *, const void *, void *);

static int gdiplus(void)
{
    void *h;
    if (gp_scan0) return 1;
    if (!(h = dlopen("libgdiplus.so.0", RTLD_NOW)) && !(h = dlopen("libgdiplus.so", RTLD_NOW))) return 0;
    gp_dispose = (int (*)(void *))dlsym(h, "GdipDisposeImage");
    gp_startup = (int (*)(uintptr_t *, const void *, void *))dlsym(h, "GdiplusStartup");
    gp_scan0 = (int (*)(int, int, int, int, void *, void **))dlsym(h, "GdipCreateBitmapFromScan0");
    return gp_scan0 && gp_dispose;
}

static Bmp *find_bmp(const void *p)
{
    for (Bmp *b = bitmaps; b; b = b->next) if (b->gp == p) return b;
    return NULL;
}

static int new_dc(Window win)
{
    for (int i = 0; i < MAXDC; i++)
        if (!dcs[i].used) { dcs[i].used = 1; dcs[i].win = win; dcs[i].obj = &stock_bitmap; return DCBASE + i; }
    return 0;
}
#define DC(h) ((unsigned)(h) - DCBASE < MAXDC && dcs[(unsigned)(h) - DCBASE].used ? (int)((unsigned)(h) - DCBASE) : -1)

API unsigned long GetWindowDC(HWND32 hwnd)
{
    XWindowAttributes a;
    ENTER(0);
    Window w = hwnd ? hwnd : root;
    LEAVE((unsigned long)(XGetWindowAttributes(dpy, w, &a) ? new_dc(w) : 0));
}

API int ReleaseDC(HWND32 hwnd, HWND32 hdc)
{
    (void)hwnd;
    ENTER(0);
    int i = DC(hdc);
    if (i >= 0 && dcs[i].win) dcs[i].used = 0;
    LEAVE(i >= 0 ? 1 : 0);
}

API unsigned long CreateCompatibleDC(HWND32 hdc) { (void)hdc; ENTER(0); LEAVE((unsigned long)new_dc(0)); }

API int DeleteDC(HWND32 hdc)
{
    ENTER(0);
    int i = DC(hdc);
    if (i >= 0) dcs[i].used = 0;
    LEAVE(i >= 0 ? 1 : 0);
}

/* A 32bpp RGB GpBitmap over our own pixel buffer; BitBlt writes that buffer directly. */
API void *CreateCompatibleBitmap(HWND32 hdc, int w, int h)
{
    (void)hdc;
    ENTER(NULL);
    if (w <= 0 || h <= 0) w = h = 1;
    Bmp *b = calloc(1, sizeof *b);
    if (!b || !gdiplus() || !(b->px = calloc((size_t)w * h, 4))) { if (b) free(b); LEAVE((void *)NULL); }
    int st = gp_scan0(w, h, w * 4, 0x00022009 /* PixelFormat32bppRGB */, b->px, &b->gp);
    if (st == 18 /* GdiplusNotInitialized */ && gp_startup) {
        struct { uint32_t version; void *cb; int no_thread, no_codecs; } in = {1, NULL, 0, 0};
        uintptr_t token;
        if (gp_startup(&token, &in, NULL) == 0) st = gp_scan0(w, h, w * 4, 0x00022009, b->px, &b->gp);
    }
    if (st != 0 || !b->gp) { free(b->px); free(b); LEAVE((void *)NULL); }
    b->w = w; b->h = h; b->next = bitmaps; bitmaps = b;
    LEAVE(b->gp);
}

API void *SelectObject(HWND32 hdc, void *obj)
{
    ENTER(NULL);
    int i = DC(hdc);
    if (i < 0 || (obj != &stock_bitmap && !find_bmp(obj))) LEAVE((void *)NULL);
    void *old = dcs[i].obj;
    dcs[i].obj = obj;
    LEAVE(old);
}

API int DeleteObject(void *obj)
{
    ENTER(0);
    Bmp **pp = &bitmaps;
    while (*pp && (*pp)->gp != obj) pp = &(*pp)->next;
    Bmp *b = *pp;
    if (!b) LEAVE(obj == &stock_bitmap ? 1 : 0);
    for (int i = 0; i < MAXDC; i++) if (dcs[i].used && dcs[i].obj == obj) dcs[i].obj = &stock_bitmap;
    *pp = b->next;
    gp_dispose(b->gp); free(b->px); free(b);
    LEAVE(1);
}

#define MAX2(a, b) ((a) > (b) ? (a) : (b))
#define MAX3(a, b, c) MAX2(MAX2(a, b), c)

static unsigned chan(unsigned long p, unsigned long m)
{
    if (!m) return 0;
    while (!(m & 1)) { m >>= 1; p >>= 1; }
    return (unsigned)((p & m) * 255 / m);
}

/* SRCCOPY from a window DC (the pixels on screen where the window is) into a memory DC's bitmap. */
API int BitBlt(HWND32 dst, int x, int y, int w, int h, HWND32 src, int xs, int ys, unsigned rop)
{
    int r[4];
    ENTER(0);
    int di = DC(dst), si = DC(src);
    Bmp *b = di >= 0 ? find_bmp(dcs[di].obj) : NULL;
    if (rop != 0x00CC0020 || !b || si < 0 || !dcs[si].win || !win_rect(dcs[si].win, r)) LEAVE(0);
    int sx = r[0] + xs, sy = r[1] + ys;
    int sw = DisplayWidth(dpy, DefaultScreen(dpy)), sh = DisplayHeight(dpy, DefaultScreen(dpy));
    /* offsets u/v into the request that land inside both the bitmap and the screen */
    int u0 = MAX3(0, -x, -sx), v0 = MAX3(0, -y, -sy);
    int u1 = -MAX3(-w, x - b->w, sx - sw), v1 = -MAX3(-h, y - b->h, sy - sh);
    if (u1 <= u0 || v1 <= v0) LEAVE(1);
    XImage *im = XGetImage(dpy, root, sx + u0, sy + v0, u1 - u0, v1 - v0, AllPlanes, ZPixmap);
    if (!im) LEAVE(0);
    int fast = im->bits_per_pixel == 32 && im->byte_order == LSBFirst && im->red_mask == 0xFF0000
               && im->green_mask == 0xFF00 && im->blue_mask == 0xFF;
    for (int v = 0; v < im->height; v++) {
        uint32_t *out = b->px + (size_t)(y + v0 + v) * b->w + x + u0;
        const uint32_t *in = (const uint32_t *)(im->data + (size_t)v * im->bytes_per_line);
        for (int u = 0; u < im->width; u++) {
            unsigned long p;
            if (fast) { out[u] = in[u] | 0xFF000000u; continue; }
            p = XGetPixel(im, u, v);
            out[u] = 0xFF000000u | chan(p, im->red_mask) << 16 | chan(p, im->green_mask) << 8
                   | chan(p, im->blue_mask);
        }
    }
    XDestroyImage(im);
    LEAVE(1);
}
