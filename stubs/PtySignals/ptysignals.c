/*
 * Stand-in for the modem-signal calls that a pseudo-terminal lacks. Mono's SerialPort.Open sets DTR and
 * RTS (ioctl TIOCMGET/TIOCMSET), which a pty refuses with ENOTTY, so a program could never open the
 * socat pty pair that the terminal stand-ins sit on. Preloaded (LD_PRELOAD), this answers those calls on
 * a pty as a line with no signals set and leaves every other ioctl untouched.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && errno == ENOTTY) {
        if (request == TIOCMGET) {
            *(int *)arg = 0;
            return 0;
        }
        if (request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)
            return 0;
    }
    return rc;
}
