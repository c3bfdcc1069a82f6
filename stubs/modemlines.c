/* Stand-in for a serial port's modem lines, for the cash drawer stand-in (cashdrawer.sh).
 * A pty has no DTR/RTS lines, so the modem-line ioctls fail with ENOTTY, and Mono's
 * SerialPort.Open fails on it. Put in front with LD_PRELOAD, this library answers TIOCMGET
 * (no line set), TIOCMSET, TIOCMBIS and TIOCMBIC as done when the real ioctl says ENOTTY,
 * and hands every other call on to the real ioctl unchanged.
 * Build: gcc -shared -fPIC -o stubs/libmodemlines.so stubs/modemlines.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCMGET:
            *(int *)arg = 0;
            /* fall through */
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            errno = 0;
            return 0;
        }
    }
    return result;
}
