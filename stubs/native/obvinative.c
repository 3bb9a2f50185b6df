/* Stand-in for the Windows DLLs the program calls (user32, gdi32, winmm), built as
 * libuser32.so beside the program (and copied as libwinmm.so, where Mono looks for winmm);
 * App.config maps user32 and gdi32 to it.
 *  - Windows are X windows. FindWindow looks for a top-level window by WM_CLASS class and title.
 *  - SendMessageA/PostMessage reach the stand-in tuner through the Unix socket named in its
 *    window's _OBVILIN_SOCKET property: the line "msg wParam lParam\n" goes out, the reply line
 *    holds the result.
 *  - GetPixel reads the real screen (the root window) and answers 0x00BBGGRR.
 *  - The wave device functions offer one stand-in input and one output device.
 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/Xatom.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <sys/socket.h>
#include <sys/un.h>

static Display *dpy;

static Display *display(void)
{
    if (!dpy) dpy = XOpenDisplay(NULL);
    return dpy;
}

static int window_matches(Display *d, Window w, const char *cls, const char *title)
{
    if (cls && *cls) {
        XClassHint h = {0};
        int ok = 0;
        if (XGetClassHint(d, w, &h)) {
            ok = (h.res_class && strcmp(h.res_class, cls) == 0) || (h.res_name && strcmp(h.res_name, cls) == 0);
            if (h.res_name) XFree(h.res_name);
            if (h.res_class) XFree(h.res_class);
        }
        if (!ok) return 0;
    }
    if (title && *title) {
        char *name = NULL;
        int ok = XFetchName(d, w, &name) && name && strcmp(name, title) == 0;
        if (name) XFree(name);
        if (!ok) return 0;
    }
    return 1;
}

/* Top-level windows are the root's children; a window manager may put a frame around them. */
static Window search(Display *d, Window w, const char *cls, const char *title, int depth)
{
    Window root, parent, *kids = NULL, found = 0;
    unsigned int n = 0;
    if (!XQueryTree(d, w, &root, &parent, &kids, &n)) return 0;
    for (unsigned int i = 0; i < n && !found; i++)
        if (window_matches(d, kids[i], cls, title)) found = kids[i];
    for (unsigned int i = 0; i < n && !found && depth > 0; i++)
        found = search(d, kids[i], cls, title, depth - 1);
    if (kids) XFree(kids);
    return found;
}

intptr_t FindWindow(const char *cls, const char *title)
{
    Display *d = display();
    if (!d || ((!cls || !*cls) && (!title || !*title))) return 0;
    return (intptr_t)search(d, DefaultRootWindow(d), cls, title, 1);
}
intptr_t FindWindowA(const char *c, const char *t) { return FindWindow(c, t); }
intptr_t FindWindowW(const char *c, const char *t) { return FindWindow(c, t); }

static int socket_path(Window w, char *path, size_t size)
{
    Display *d = display();
    Atom type; int format; unsigned long n, rest; unsigned char *data = NULL;
    if (!d || !w) return 0;
    Atom prop = XInternAtom(d, "_OBVILIN_SOCKET", True);
    if (prop == None) return 0;
    if (XGetWindowProperty(d, w, prop, 0, 256, False, AnyPropertyType, &type, &format, &n, &rest, &data) != Success || !data)
        return 0;
    snprintf(path, size, "%s", (char *)data);
    XFree(data);
    return 1;
}

static int talk(intptr_t hwnd, int msg, long wparam, long lparam, int wait)
{
    char path[108], line[64];
    struct sockaddr_un a = { .sun_family = AF_UNIX };
    if (!socket_path((Window)hwnd, path, sizeof path)) return 0;
    int s = socket(AF_UNIX, SOCK_STREAM, 0);
    if (s < 0) return 0;
    snprintf(a.sun_path, sizeof a.sun_path, "%s", path);
    if (connect(s, (struct sockaddr *)&a, sizeof a) < 0) { close(s); return 0; }
    int len = snprintf(line, sizeof line, "%d %ld %ld\n", msg, wparam, lparam);
    long result = 0;
    if (write(s, line, len) == len) {
        int got = 0, r;
        while (got < (int)sizeof line - 1 && (r = read(s, line + got, sizeof line - 1 - got)) > 0) {
            got += r;
            if (memchr(line, '\n', got)) break;
        }
        line[got] = 0;
        result = wait ? strtol(line, NULL, 10) : (got > 0);
    }
    close(s);
    return (int)result;
}

int SendMessageA(intptr_t hwnd, int msg, int wparam, unsigned int lparam) { return talk(hwnd, msg, wparam, (long)lparam, 1); }
int SendMessage(intptr_t hwnd, int msg, int wparam, unsigned int lparam) { return talk(hwnd, msg, wparam, (long)lparam, 1); }
int PostMessage(intptr_t hwnd, int msg, int wparam, int lparam) { return talk(hwnd, msg, wparam, lparam, 0); }
int PostMessageA(intptr_t hwnd, int msg, int wparam, int lparam) { return PostMessage(hwnd, msg, wparam, lparam); }

/* 6 minimises, 9 restores; the other codes show or hide. A form's handle is Mono's client
 * window: the top-level is the ancestor that carries WM_PROTOCOLS. With no window manager, the
 * window manager's part is done here: a minimised window is unmapped and marked hidden in
 * _NET_WM_STATE (where Mono reads WindowState), and a restored one loses that mark. */
int ShowWindow(intptr_t hwnd, int cmd)
{
    Display *d = display();
    Window w = (Window)hwnd, root, parent, *kids;
    unsigned int n;
    if (!d || !hwnd) return 0;
    Atom *p; int np;
    while (XQueryTree(d, w, &root, &parent, &kids, &n)) {
        if (kids) XFree(kids);
        if (XGetWMProtocols(d, w, &p, &np)) { XFree(p); break; }
        if (parent == root) break;
        w = parent;
    }
    int nowm = XGetSelectionOwner(d, XInternAtom(d, "WM_S0", False)) == None;
    Atom state = XInternAtom(d, "_NET_WM_STATE", False), hidden = XInternAtom(d, "_NET_WM_STATE_HIDDEN", False);
    if (cmd == 6 || cmd == 2 || cmd == 7) {
        XIconifyWindow(d, w, DefaultScreen(d));
        if (nowm) {
            XChangeProperty(d, w, state, XA_ATOM, 32, PropModeReplace, (unsigned char *)&hidden, 1);
            XUnmapWindow(d, w);
        }
    }
    else if (cmd == 0) XUnmapWindow(d, w);
    else {
        if (nowm) XDeleteProperty(d, w, state);
        XMapRaised(d, w);
    }
    XFlush(d);
    return 1;
}

intptr_t GetDesktopWindow(void)
{
    Display *d = display();
    return d ? (intptr_t)DefaultRootWindow(d) : 0;
}

/* A device context is the window itself. */
intptr_t GetWindowDC(intptr_t hwnd) { return hwnd; }
int ReleaseDC(intptr_t hwnd, intptr_t dc) { (void)hwnd; (void)dc; return 1; }

#define CLR_INVALID 0xFFFFFFFFu
unsigned int GetPixel(intptr_t dc, int x, int y)
{
    Display *d = display();
    if (!d || !dc) return CLR_INVALID;
    XWindowAttributes at;
    if (!XGetWindowAttributes(d, (Window)dc, &at) || x < 0 || y < 0 || x >= at.width || y >= at.height)
        return CLR_INVALID;
    XImage *img = XGetImage(d, (Window)dc, x, y, 1, 1, AllPlanes, ZPixmap);
    if (!img) return CLR_INVALID;
    unsigned long p = XGetPixel(img, 0, 0);
    unsigned int r = (p & img->red_mask) >> __builtin_ctzl(img->red_mask);
    unsigned int g = (p & img->green_mask) >> __builtin_ctzl(img->green_mask);
    unsigned int b = (p & img->blue_mask) >> __builtin_ctzl(img->blue_mask);
    XDestroyImage(img);
    return r | (g << 8) | (b << 16);
}

/* winmm: one stand-in input device (the WAV file that OBVILIN_WAVEIN names, read by libZPlay's
 * stand-in) and one output device (the machine's sound output). The caps structures are NAudio's:
 * ids, driver version, a 32-character name (UTF-8 or UTF-16 as the marshaller sized it), formats,
 * channels, reserved, for output a support word, then three GUIDs. */
static int fill_caps(void *caps, int size, const char *name, int fixed)
{
    unsigned char *p = caps;
    if (!p || size < fixed + 32) return 11; /* MMSYSERR_INVALPARAM */
    memset(p, 0, size);
    int name_bytes = (size >= fixed + 32 + 48 ? size - 48 : size) - fixed;
    p[0] = 1; p[2] = 1; p[4] = 1;
    if (name_bytes >= 64) {
        for (int i = 0; name[i] && i < 31; i++) p[8 + 2 * i] = (unsigned char)name[i];
    } else {
        snprintf((char *)p + 8, 32, "%s", name);
    }
    unsigned char *after = p + 8 + name_bytes;
    after[0] = 0xFF; after[1] = 0x0F;  /* the 16-bit PCM formats up to 96 kHz */
    after[4] = 2;                      /* stereo */
    return 0;
}

int waveInGetNumDevs(void) { return 1; }
int waveOutGetNumDevs(void) { return 1; }
int waveInGetDevCaps(intptr_t id, void *caps, int size)
{
    if (id != 0 && id != -1) return 2; /* MMSYSERR_BADDEVICEID */
    return fill_caps(caps, size, "ObviLin stand-in input", 16);
}
int waveOutGetDevCaps(intptr_t id, void *caps, int size)
{
    if (id != 0 && id != -1) return 2;
    return fill_caps(caps, size, "ObviLin stand-in output", 20);
}
int waveInGetDevCapsA(intptr_t id, void *c, int s) { return waveInGetDevCaps(id, c, s); }
int waveInGetDevCapsW(intptr_t id, void *c, int s) { return waveInGetDevCaps(id, c, s); }
int waveOutGetDevCapsA(intptr_t id, void *c, int s) { return waveOutGetDevCaps(id, c, s); }
int waveOutGetDevCapsW(intptr_t id, void *c, int s) { return waveOutGetDevCaps(id, c, s); }
