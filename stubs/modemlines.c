/* Stand-in for the modem lines of a serial device, for a pseudo-terminal pair (socat) used as the
   serial port. A pty has no DTR or RTS, so Mono's SerialPort.Open fails with "Inappropriate ioctl
   for device". Preloaded with LD_PRELOAD, this answers TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC
   itself where the real ioctl fails with ENOTTY, keeps the lines' state per descriptor and prints
   each change of DTR and RTS to standard error. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <sys/ioctl.h>

#define MAX_FDS 1024
static int lines[MAX_FDS];

static void report(int fd, int old, int mask, const char *name)
{
    if ((old ^ lines[fd]) & mask)
        fprintf(stderr, "%s %s (fd %d)\n", name, lines[fd] & mask ? "on" : "off", fd);
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result, old, *bits;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == 0 || errno != ENOTTY || fd < 0 || fd >= MAX_FDS)
        return result;

    bits = arg;
    old = lines[fd];
    switch (request) {
    case TIOCMGET: *bits = lines[fd]; return 0;
    case TIOCMSET: lines[fd] = *bits; break;
    case TIOCMBIS: lines[fd] |= *bits; break;
    case TIOCMBIC: lines[fd] &= ~*bits; break;
    default: return result;
    }
    report(fd, old, TIOCM_DTR, "DTR");
    report(fd, old, TIOCM_RTS, "RTS");
    return 0;
}
