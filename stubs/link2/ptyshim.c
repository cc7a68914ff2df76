/* Stands in for a serial port's modem-control lines on a pseudo-terminal: preloaded into the
   program only, it makes TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC succeed on a tty that refuses them
   (a pty answers ENOTTY, which Mono's SerialPort turns into "Inappropriate ioctl for device" when
   RtsEnable/DtrEnable are set) by remembering the line bits. Every other call passes through. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int bits = TIOCM_DTR | TIOCM_RTS;

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, req);
    int *arg = va_arg(ap, int *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r == -1 && (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)
        && (errno == ENOTTY || errno == EINVAL) && isatty(fd)) {
        if (req == TIOCMGET) *arg = bits;
        else if (req == TIOCMSET) bits = *arg;
        else if (req == TIOCMBIS) bits |= *arg;
        else bits &= ~*arg;
        return 0;
    }
    return r;
}
