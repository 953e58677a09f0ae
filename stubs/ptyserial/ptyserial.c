/*
 * Stand-in for the modem-control lines (DTR, RTS, CTS...) of the serial line to the scan-keys
 * board, for runs where a pseudo-terminal pair from socat stands in for that line. A
 * pseudo-terminal has no such lines, so Mono's SerialPort.Open fails on it ("Inappropriate ioctl
 * for device"). Loaded with LD_PRELOAD, this answers the modem-control ioctls that a
 * pseudo-terminal refuses as if the lines were there and all off; every other call goes through.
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
    void *argument;
    int result;

    va_start(args, request);
    argument = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, argument);
    if (result == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCMGET:
            *(int *)argument = 0;
            return 0;
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            return 0;
        }
    }
    return result;
}
