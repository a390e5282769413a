/*
 * A stand-in for a serial line's modem-control lines on a pseudo-terminal (not part of the
 * product). The stand-in radio (stubs/RadioStandIn) sits on one end of a socat pty pair, and
 * the program opens the other end as its serial port. Mono's SerialPort.Open sets DTR and RTS
 * through MonoPosixHelper's set_signal (ioctl TIOCMGET, then TIOCMSET), which a pty refuses with
 * ENOTTY, so the port never opens. Preloaded into Mono (LD_PRELOAD=.../libptymodemlines.so),
 * this library lets those modem-line ioctls succeed on a terminal that has no modem lines: the
 * lines read as all off and setting them does nothing. Every other ioctl, and every modem-line
 * ioctl on a real serial port, goes to the C library unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int ret;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    ret = real_ioctl(fd, request, arg);
    if (ret == -1 && errno == ENOTTY && isatty(fd)) {
        switch (request) {
        case TIOCMGET:
            *(int *)arg = 0;
            return 0;
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            return 0;
        }
        errno = ENOTTY;
    }
    return ret;
}
