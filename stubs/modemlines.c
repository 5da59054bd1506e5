/* Stand-in for a serial port's modem-control lines (DTR, RTS), for a pseudo-terminal that
 * takes a real port's place. An LD_PRELOAD library: where the kernel refuses the modem-control
 * ioctls (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC), as it does on a pseudo-terminal, it keeps
 * the lines itself and prints each change to stderr with a millisecond time stamp. On a real
 * port the kernel answers and nothing changes.
 * Build: gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <sys/ioctl.h>
#include <sys/time.h>

static int lines;

static int set_lines(int fd, int now)
{
    struct timeval tv;
    if (now != lines) {
        gettimeofday(&tv, NULL);
        fprintf(stderr, "modemlines %ld.%03ld fd %d DTR=%d RTS=%d\n", (long)tv.tv_sec,
                (long)tv.tv_usec / 1000, fd, !!(now & TIOCM_DTR), !!(now & TIOCM_RTS));
    }
    lines = now;
    return 0;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    int *bits, result;

    va_start(ap, request);
    bits = va_arg(ap, int *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, bits);
    if (result == 0 || (errno != ENOTTY && errno != EINVAL))
        return result;
    switch (request) {
    case TIOCMGET: *bits = lines; return 0;
    case TIOCMSET: return set_lines(fd, *bits);
    case TIOCMBIS: return set_lines(fd, lines | *bits);
    case TIOCMBIC: return set_lines(fd, lines & ~*bits);
    }
    return result;
}
