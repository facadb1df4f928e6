/* Stand-in for a USB serial adapter's modem lines: a shim preloaded (LD_PRELOAD) into the
 * program so that Mono's SerialPort can open the pseudo-terminal that socat makes for the IR
 * board stand-in. A pty has no modem lines and refuses TIOCMGET and its kin; this answers them
 * as an adapter would, with DSR, CTS and CD up and DTR and RTS as last set. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

#define ALWAYS_UP (TIOCM_DSR | TIOCM_CTS | TIOCM_CD)

static int lines = ALWAYS_UP;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    int saved = errno;
    if (result == -1 && isatty(fd)) {
        int *bits = arg;
        switch (request) {
        case TIOCMGET: *bits = lines; return 0;
        case TIOCMSET: lines = *bits | ALWAYS_UP; return 0;
        case TIOCMBIS: lines |= *bits; return 0;
        case TIOCMBIC: lines &= ~*bits | ALWAYS_UP; return 0;
        }
    }
    errno = saved;
    return result;
}
