/* Stand-in for the TV tuner program that ObviLin drives (the code calls it BeholdTV): an X window
 * of class "TMain" titled "BeholdTV" (or "BeholdTV.<instance>") at the top-left corner of the
 * screen. It shows the current channel's picture (changing for a live channel, still for a
 * frozen one, snow for one without carrier), its name, and the last command it was given.
 *   Usage: beholdtv <profile.ini> [instance]
 * The profile is the tuner's channel list, as ObviLin's settings read it: a channel starts at its
 * Name= line, after an optional SkipThis=1 (skipped when switching to the next channel). After
 * the Name= line, Picture=frozen makes its picture still and Carrier=0 takes its carrier away
 * (defaults: live, carrier present). The profile is read again whenever it changes.
 * Commands come as window message 1224 through the Unix socket named in the window's
 * _OBVILIN_SOCKET property (see stubs/native/obvinative.c): one line "msg wParam lParam", one
 * line back with the result. Each command is also written to standard output with its result.
 */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/Xatom.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <signal.h>
#include <unistd.h>
#include <sys/select.h>
#include <sys/socket.h>
#include <sys/stat.h>
#include <sys/un.h>

#define W 320
#define PH 240
#define H 300
#define MAXCH 64

struct channel { char name[128]; int skip, frozen, carrier; };
static struct channel ch[MAXCH];
static int nch, cur = 1, volume = 65535, mute, tray, started;
static char told[160] = "", sock_path[108];
static const char *profile;
static struct timespec profile_time;

static void read_profile(void)
{
    FILE *f = fopen(profile, "r");
    char line[120];
    int skip = 0;
    struct stat st;
    if (!f) return;
    if (stat(profile, &st) == 0) profile_time = st.st_mtim;
    nch = 0;
    while (fgets(line, sizeof line, f)) {
        line[strcspn(line, "\r\n")] = 0;
        if (!strcmp(line, "SkipThis=1")) skip = 1;
        else if (!strcmp(line, "SkipThis=0")) skip = 0;
        else if (!strncmp(line, "Name=", 5) && nch < MAXCH) {
            struct channel *c = &ch[nch++];
            snprintf(c->name, sizeof c->name, "%s", line + 5);
            c->skip = skip; c->frozen = 0; c->carrier = 1; skip = 0;
        } else if (nch && !strncmp(line, "Picture=", 8)) ch[nch - 1].frozen = !strcmp(line + 8, "frozen");
        else if (nch && !strncmp(line, "Carrier=", 8)) ch[nch - 1].carrier = atoi(line + 8) != 0;
    }
    fclose(f);
    if (cur > nch) cur = nch ? 1 : 0;
}

/* wParam codes as ObviLin sends them with message 1224. */
static int command(Display *d, Window w, int msg, long wp, long lp)
{
    int r = 0;
    if (msg != 1224) return 0;
    switch (wp) {
    case 1309: r = 1; snprintf(told, sizeof told, "1309 работает?"); break;
    case 1246: r = started = 1; snprintf(told, sizeof told, "1246 запуск"); break;
    case 1311: r = cur; snprintf(told, sizeof told, "1311 номер канала: %d", cur); break;
    case 1310: r = nch && ch[cur - 1].carrier; snprintf(told, sizeof told, "1310 несущая: %d", r); break;
    case 1227:
        for (int i = 0; i < nch; i++) { cur = cur % nch + 1; if (!ch[cur - 1].skip) break; }
        r = cur; snprintf(told, sizeof told, "1227 следующий канал: %d", cur); break;
    case 1225:
        if (lp >= 1 && lp <= nch) r = cur = (int)lp;
        snprintf(told, sizeof told, "1225 выбрать канал %ld", lp); break;
    case 1304: volume = (int)lp; r = 1; snprintf(told, sizeof told, "1304 громкость %ld", lp); break;
    case 1306: mute = lp != 0; r = 1; snprintf(told, sizeof told, "1306 звук %s", mute ? "выкл" : "вкл"); break;
    case 1314:
        tray = !tray; r = 1;
        if (tray) XUnmapWindow(d, w); else XMapRaised(d, w);
        snprintf(told, sizeof told, "1314 %s", tray ? "в трей" : "из трея"); break;
    default: snprintf(told, sizeof told, "%ld ?", wp);
    }
    return r;
}

static void serve(Display *d, Window w, int ls)
{
    int s = accept(ls, NULL, NULL), got = 0, n, msg = 0;
    long wp = 0, lp = 0;
    char line[64];
    if (s < 0) return;
    while (got < (int)sizeof line - 1 && (n = read(s, line + got, sizeof line - 1 - got)) > 0) {
        got += n;
        if (memchr(line, '\n', got)) break;
    }
    line[got] = 0;
    if (sscanf(line, "%d %ld %ld", &msg, &wp, &lp) == 3) {
        int r = command(d, w, msg, wp, lp);
        n = snprintf(line, sizeof line, "%d\n", r);
        if (write(s, line, n) != n) { /* the caller went away */ }
        printf("%d %ld %ld -> %d\n", msg, wp, lp, r);
        fflush(stdout);
    }
    close(s);
}

/* UTF-8 text through a 16-bit (ISO 10646) core font. */
static void text(Display *d, Window w, GC gc, int x, int y, const char *s)
{
    XChar2b buf[160];
    int n = 0;
    const unsigned char *p = (const unsigned char *)s;
    while (*p && n < 160) {
        unsigned int c = *p++;
        if (c >= 0xE0 && p[0] && p[1]) { c = (c & 0x0F) << 12 | (p[0] & 0x3F) << 6 | (p[1] & 0x3F); p += 2; }
        else if (c >= 0xC0 && p[0]) { c = (c & 0x1F) << 6 | (p[0] & 0x3F); p++; }
        buf[n].byte1 = c >> 8; buf[n].byte2 = c & 0xFF; n++;
    }
    XDrawString16(d, w, gc, x, y, buf, n);
}

static void draw(Display *d, Window w, GC gc, XImage *img)
{
    struct channel *c = nch ? &ch[cur - 1] : NULL;
    unsigned int seed = (unsigned int)cur * 2654435761u;
    char line[200];
    for (int by = 0; by < PH; by += 8)
        for (int bx = 0; bx < W; bx += 8) {
            unsigned long px;
            if (!c || !c->carrier) { int g = rand() & 0xFF; px = g << 16 | g << 8 | g; }
            else if (c->frozen) { seed = seed * 1103515245u + 12345u; px = (seed >> 8) & 0xFFFFFF; }
            else px = ((unsigned long)rand() << 8 ^ rand()) & 0xFFFFFF;
            for (int y = by; y < by + 8; y++)
                for (int x = bx; x < bx + 8; x++) XPutPixel(img, x, y, px);
        }
    XPutImage(d, w, gc, img, 0, 0, 0, 0, W, PH);
    XSetForeground(d, gc, 0); XFillRectangle(d, w, gc, 0, PH, W, H - PH);
    XSetForeground(d, gc, 0xFFFFFF);
    snprintf(line, sizeof line, "%d  %s%s", cur, c ? c->name : "нет каналов", c && !c->carrier ? "  (нет несущей)" : "");
    text(d, w, gc, 6, PH + 20, line);
    snprintf(line, sizeof line, "%s  гр.%d%%%s", told, volume * 100 / 65535, mute ? " без звука" : "");
    text(d, w, gc, 6, PH + 44, line);
    XFlush(d);
}

static void quit(int sig) { (void)sig; unlink(sock_path); _exit(0); }

int main(int argc, char **argv)
{
    if (argc < 2) { fprintf(stderr, "usage: beholdtv <profile.ini> [instance]\n"); return 2; }
    profile = argv[1];
    read_profile();
    Display *d = XOpenDisplay(NULL);
    if (!d) { fprintf(stderr, "beholdtv: no X display\n"); return 1; }
    char title[128];
    snprintf(title, sizeof title, argc > 2 && *argv[2] ? "BeholdTV.%s" : "BeholdTV", argc > 2 ? argv[2] : "");
    Window w = XCreateSimpleWindow(d, DefaultRootWindow(d), 0, 0, W, H, 0, 0, 0);
    XClassHint cls = { "TMain", "TMain" };
    XSizeHints hints = { .flags = USPosition | USSize, .x = 0, .y = 0, .width = W, .height = H };
    XStoreName(d, w, title);
    XSetClassHint(d, w, &cls);
    XSetWMNormalHints(d, w, &hints);

    snprintf(sock_path, sizeof sock_path, "/tmp/beholdtv-%d.sock", (int)getpid());
    struct sockaddr_un a = { .sun_family = AF_UNIX };
    snprintf(a.sun_path, sizeof a.sun_path, "%s", sock_path);
    int ls = socket(AF_UNIX, SOCK_STREAM, 0);
    unlink(sock_path);
    if (ls < 0 || bind(ls, (struct sockaddr *)&a, sizeof a) < 0 || listen(ls, 8) < 0) { perror("beholdtv"); return 1; }
    signal(SIGTERM, quit); signal(SIGINT, quit); signal(SIGPIPE, SIG_IGN);
    XChangeProperty(d, w, XInternAtom(d, "_OBVILIN_SOCKET", False), XA_STRING, 8, PropModeReplace,
                    (unsigned char *)sock_path, strlen(sock_path));
    XSelectInput(d, w, ExposureMask);
    XMapRaised(d, w);

    GC gc = XCreateGC(d, w, 0, NULL);
    XFontStruct *font = XLoadQueryFont(d, "-misc-fixed-bold-r-normal--18-120-100-100-c-90-iso10646-1");
    if (!font) font = XLoadQueryFont(d, "fixed");
    if (font) XSetFont(d, gc, font->fid);
    Visual *v = DefaultVisual(d, DefaultScreen(d));
    XImage *img = XCreateImage(d, v, DefaultDepth(d, DefaultScreen(d)), ZPixmap, 0, malloc(W * PH * 4), W, PH, 32, 0);
    srand((unsigned int)getpid());

    for (;;) {
        fd_set fds;
        struct timeval tv = { 0, 100000 };
        struct stat st;
        FD_ZERO(&fds); FD_SET(ls, &fds); FD_SET(ConnectionNumber(d), &fds);
        int x = ConnectionNumber(d) > ls ? ConnectionNumber(d) : ls;
        if (select(x + 1, &fds, NULL, NULL, &tv) > 0 && FD_ISSET(ls, &fds)) serve(d, w, ls);
        while (XPending(d)) { XEvent e; XNextEvent(d, &e); }
        if (stat(profile, &st) == 0 && (st.st_mtim.tv_sec != profile_time.tv_sec || st.st_mtim.tv_nsec != profile_time.tv_nsec))
            read_profile();
        if (!tray) draw(d, w, gc, img);
    }
}
