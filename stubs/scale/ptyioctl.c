/* Stand-in scale, part two: an LD_PRELOAD library, not part of the program.
   On a pseudo-terminal the modem-line ioctls (TIOCMGET, TIOCMBIS, TIOCMBIC) fail with ENOTTY, and
   Mono's SerialPort.Open throws "Inappropriate ioctl for device". This lets those three succeed on
   a pseudo-terminal, so that the program's own SerialPort code runs unchanged against scale.sh. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return r;
}
