/* Stand-in for a serial adapter's modem lines on a pseudo-terminal. Preloaded with LD_PRELOAD:
 * where the real ioctl answers TIOCMGET, TIOCMSET, TIOCMBIS or TIOCMBIC with ENOTTY or EINVAL,
 * as a pseudo-terminal does, the call works on a word of lines kept here instead. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines = TIOCM_DSR | TIOCM_CTS | TIOCM_CAR;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int rc = real_ioctl(fd, request, arg);
    if (rc == 0 || (errno != ENOTTY && errno != EINVAL))
        return rc;
    int *word = arg;
    switch (request) {
    case TIOCMGET: *word = lines; return 0;
    case TIOCMSET: lines = *word; return 0;
    case TIOCMBIS: lines |= *word; return 0;
    case TIOCMBIC: lines &= ~*word; return 0;
    }
    return rc;
}
