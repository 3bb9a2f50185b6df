/* Stand-in for a GSM modem (a device) on a serial port of this machine, for the program's USB-modem
 * route. It opens a pseudo-terminal and links its slave side under a port name (default
 * /dev/ttyUSB0, which SerialPort.GetPortNames lists), then answers the AT commands the program
 * sends, with echo on as a modem has it: AT, AT+CGMM (its model), AT+CMGF=0/1 (PDU/text mode) and,
 * in text mode, AT+CMGS="number" followed by the text and Ctrl-Z, which it answers a second later,
 * as a modem does once the network has taken the message. Each message it is given is
 * appended to its outbox (default GsmModem.outbox.txt beside this program) as
 * "date time<TAB>number<TAB>text". Mono needs the port's modem lines: see ptylines.c.
 * Usage: gsmmodem [port-link [outbox]]; it runs until SIGTERM/SIGINT and then removes the link. */
#define _GNU_SOURCE
#include <ctype.h>
#include <fcntl.h>
#include <libgen.h>
#include <limits.h>
#include <signal.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <termios.h>
#include <time.h>
#include <unistd.h>

static const char *link_name = "/dev/ttyUSB0";
static volatile sig_atomic_t stop;
static int m;

static void on_signal(int s) { (void)s; stop = 1; }

static void say(const char *s) { if (write(m, s, strlen(s)) < 0) stop = 1; }

int main(int argc, char **argv)
{
    char outbox[PATH_MAX], self[PATH_MAX];
    if (argc > 1) link_name = argv[1];
    ssize_t n = readlink("/proc/self/exe", self, sizeof self - 1);
    self[n > 0 ? n : 0] = 0;
    snprintf(outbox, sizeof outbox, "%s", argc > 2 ? argv[2] : strcat(dirname(self), "/GsmModem.outbox.txt"));

    m = posix_openpt(O_RDWR | O_NOCTTY);
    if (m < 0 || grantpt(m) || unlockpt(m)) { perror("posix_openpt"); return 1; }
    /* The slave stays open here too, so the line does not hang up when the program closes it. */
    int s = open(ptsname(m), O_RDWR | O_NOCTTY);
    struct termios t;
    tcgetattr(s, &t);
    cfmakeraw(&t);
    tcsetattr(s, TCSANOW, &t);
    unlink(link_name);
    if (symlink(ptsname(m), link_name)) { perror(link_name); return 1; }
    printf("GSM modem on %s (%s), outbox %s\n", link_name, ptsname(m), outbox);
    fflush(stdout);
    struct sigaction sa = {0};
    sa.sa_handler = on_signal; /* without SA_RESTART, so the blocking read returns */
    sigaction(SIGTERM, &sa, NULL);
    sigaction(SIGINT, &sa, NULL);

    char line[512], text[2048], number[64];
    size_t ll = 0, tl = 0;
    int text_mode = 0, composing = 0, sent = 0;
    unsigned char buf[256];
    while (!stop) {
        n = read(m, buf, sizeof buf);
        if (n <= 0) continue;
        for (ssize_t i = 0; i < n; i++) {
            unsigned char c = buf[i];
            if (composing) {
                if (c == 26) { /* Ctrl-Z: send */
                    text[tl] = 0;
                    FILE *f = fopen(outbox, "a");
                    time_t now = time(NULL);
                    char when[32];
                    strftime(when, sizeof when, "%Y-%m-%d %H:%M:%S", localtime(&now));
                    if (f) { fprintf(f, "%s\t%s\t%s\n", when, number, text); fclose(f); }
                    char r[64];
                    snprintf(r, sizeof r, "\r\n+CMGS: %d\r\n\r\nOK\r\n", f ? ++sent : 0);
                    sleep(1);
                    say(f ? r : "\r\n+CMS ERROR: 500\r\n");
                    composing = 0, tl = 0;
                } else if (c == 27) { /* Esc: cancel */
                    say("\r\nOK\r\n");
                    composing = 0, tl = 0;
                } else if (c == '\n' && tl == 0) { /* the end of the AT+CMGS line */
                } else if (tl < sizeof text - 1) {
                    if (write(m, &c, 1) < 0) stop = 1;
                    text[tl++] = (c == '\r' || c == '\n') ? ' ' : c;
                }
                continue;
            }
            if (write(m, &c, 1) < 0) stop = 1; /* echo */
            if (c == '\n') continue;
            if (c != '\r') { if (ll < sizeof line - 1) line[ll++] = toupper(c); continue; }
            line[ll] = 0;
            ll = 0;
            char *cmd = line;
            while (*cmd == ' ') cmd++;
            if (!*cmd) continue;
            if (!strcmp(cmd, "AT")) say("\r\nOK\r\n");
            else if (!strcmp(cmd, "AT+CGMM")) say("\r\nGSM-MODEM-STANDIN\r\n\r\nOK\r\n");
            else if (!strcmp(cmd, "AT+CMGF=1") || !strcmp(cmd, "AT+CMGF=0")) { text_mode = cmd[8] == '1'; say("\r\nOK\r\n"); }
            else if (!strncmp(cmd, "AT+CMGS=\"", 9) && text_mode) {
                /* The number: an optional "+" and digits up to the closing quote. */
                char *p = cmd + 9, *q = strchr(p, '"');
                size_t k = q ? (size_t)(q - p) : 0, d = (k && *p == '+') ? 1 : 0;
                while (d < k && isdigit((unsigned char)p[d])) d++;
                if (!q || d != k || k < 3 || k >= sizeof number) { say("\r\n+CMS ERROR: 304\r\n"); continue; }
                memcpy(number, p, k);
                number[k] = 0;
                composing = 1;
                say("\r\n> ");
            } else say("\r\nERROR\r\n");
        }
    }
    unlink(link_name);
    return 0;
}
