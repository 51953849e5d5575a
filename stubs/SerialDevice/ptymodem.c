/* Stand-in for the modem lines (DTR, RTS, CTS, ...) of a serial port, for a pseudo-terminal.
 * Mono's SerialPort sets DTR and RTS when it opens a port; a Linux pty has no such lines and
 * refuses the ioctl, so Mono cannot open either end of a socat pty pair. Loaded with LD_PRELOAD,
 * this answers those ioctls for a pty as a port with the lines set; every other call goes on
 * unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY) {
        if (request == TIOCMGET) {
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
            return 0;
        }
        if (request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) return 0;
    }
    return r;
}
