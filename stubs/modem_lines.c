/* Stand-in for a serial adapter's modem lines on a pseudo-terminal. Preloaded with LD_PRELOAD:
 * where the real ioctl answers TIOCMGET, TIOCMSET, TIOCMBIS or TIOCMBIC with ENOTTY or EINVAL,
 * as a pseudo-terminal does, the call works on a word of lines kept here instead. A pseudo-terminal
 * carries whole bytes, not parity bits, and its tcsetattr answers EINVAL for some parity settings
 * (Even) and character sizes (7 or 6 bits): where it does, the same settings are applied again with
 * the parity bits cleared and 8-bit characters. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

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

int tcsetattr(int fd, int actions, const struct termios *t)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int rc = real_tcsetattr(fd, actions, t);
    if (rc == 0 || errno != EINVAL)
        return rc;
    struct termios bytes = *t;
    bytes.c_cflag &= ~(PARENB | PARODD | CMSPAR | CSIZE);
    bytes.c_cflag |= CS8;
    return real_tcsetattr(fd, actions, &bytes);
}
