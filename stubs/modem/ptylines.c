/* The modem-control lines (DTR, RTS, CTS, DSR, CD) of the serial port on which the GSM modem
 * stand-in (gsmmodem.c) sits. That port is a pseudo-terminal, and the kernel's pseudo-terminals
 * have no such lines: TIOCMGET/TIOCMSET fail, and Mono's SerialPort.Open, which raises DTR and
 * RTS, fails with them. Preloaded into mono (LD_PRELOAD), this keeps the lines of a
 * pseudo-terminal's slave side; every other ioctl goes to the kernel unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

static int lines = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    struct stat st;
    if ((req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC) &&
        fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143) {
        int v = arg ? *(int *)arg : 0;
        switch (req) {
        case TIOCMGET: *(int *)arg = lines; break;
        case TIOCMSET: lines = v; break;
        case TIOCMBIS: lines |= v; break;
        default: lines &= ~v;
        }
        return 0;
    }
    return real(fd, req, arg);
}
