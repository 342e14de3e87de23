/*
 * Stand-in for a serial port's modem lines, not a real driver. A pty has no DTR or RTS line, so
 * Mono's SerialPort.Open fails on it with "Inappropriate ioctl for device". Preloaded
 * (LD_PRELOAD), this library answers TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC where the tty
 * refuses them, keeps the DTR and RTS bits, and prints "DTR=x RTS=y" on stderr at each change.
 * Build: gcc -shared -fPIC -o modemlines.so modemlines.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    va_start(args, request);
    int *bits = va_arg(args, int *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, bits);
    if (result == 0 || (errno != ENOTTY && errno != EINVAL))
        return result;
    int before = lines;
    switch (request) {
    case TIOCMGET: *bits = lines; return 0;
    case TIOCMSET: lines = *bits & (TIOCM_DTR | TIOCM_RTS); break;
    case TIOCMBIS: lines |= *bits & (TIOCM_DTR | TIOCM_RTS); break;
    case TIOCMBIC: lines &= ~*bits; break;
    default: return result;
    }
    if (lines != before)
        fprintf(stderr, "DTR=%d RTS=%d\n", !!(lines & TIOCM_DTR), !!(lines & TIOCM_RTS));
    return 0;
}
