/*
 * Stand-in for the modem lines of a serial port, preloaded (LD_PRELOAD) into the program and
 * the test run. A pseudo-terminal has no DTR or RTS, so its ioctl refuses TIOCMGET and TIOCMSET
 * with ENOTTY, and Mono's SerialPort.Open throws. Where the real ioctl fails so, this answers
 * TIOCMGET with no lines set and TIOCMSET, TIOCMBIS and TIOCMBIC with success; all else goes
 * to the real ioctl unchanged.
 */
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
            return 0;
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            return 0;
        }
    }
    return result;
}
