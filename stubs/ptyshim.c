/*
 * Stand-in for the modem lines of a real serial port (RTS, DTR, CTS, DSR, CD).
 *
 * Loaded with LD_PRELOAD into mono. Mono's SerialPort.Open sets RTS/DTR with the
 * TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC ioctls, which a pseudo-terminal refuses
 * ("Inappropriate ioctl for device"). On a pty these four requests succeed here and
 * report the lines as up; every other request, and these four on any other device,
 * go to the real ioctl.
 *
 * A pty also drops the parity bit (PARENB) from c_cflag, and tcsetattr, which reads the
 * settings back, then fails with EINVAL, so Mono cannot open the line with Even or Odd
 * parity. On a pty, tcsetattr remembers the parity bits last set (PARENB, PARODD) for that
 * device and passes the settings on without them; tcgetattr reports the remembered bits.
 * Other devices go straight through.
 *
 * Build: gcc -shared -fPIC -O2 -o ptyshim.so ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

static int is_pty(int fd)
{
    struct stat st;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
        return 0;
    unsigned int maj = major(st.st_rdev);
    /* Unix98 pty slaves (136-143) and the master multiplexer /dev/ptmx (5, 2). */
    return (maj >= 136 && maj <= 143) || (maj == 5 && minor(st.st_rdev) == 2);
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...) = 0;
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    if ((request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) && is_pty(fd)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return real_ioctl(fd, request, arg);
}

/* Parity bits last set on each pty, by device number. */
static struct { dev_t dev; tcflag_t bits; } parity[64];

static tcflag_t *parity_of(int fd)
{
    struct stat st;
    if (!is_pty(fd) || fstat(fd, &st) != 0)
        return 0;
    for (int i = 0; i < 64; i++) {
        if (parity[i].dev == st.st_rdev)
            return &parity[i].bits;
        if (parity[i].dev == 0) {
            parity[i].dev = st.st_rdev;
            return &parity[i].bits;
        }
    }
    return 0;
}

int tcsetattr(int fd, int actions, const struct termios *t)
{
    static int (*real_tcsetattr)(int, int, const struct termios *) = 0;
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    tcflag_t *bits = t ? parity_of(fd) : 0;
    if (!bits)
        return real_tcsetattr(fd, actions, t);
    struct termios plain = *t;
    plain.c_cflag &= ~(PARENB | PARODD);
    int r = real_tcsetattr(fd, actions, &plain);
    if (r == 0)
        *bits = t->c_cflag & (PARENB | PARODD);
    return r;
}

int tcgetattr(int fd, struct termios *t)
{
    static int (*real_tcgetattr)(int, struct termios *) = 0;
    if (!real_tcgetattr)
        real_tcgetattr = (int (*)(int, struct termios *))dlsym(RTLD_NEXT, "tcgetattr");
    int r = real_tcgetattr(fd, t);
    tcflag_t *bits = r == 0 ? parity_of(fd) : 0;
    if (bits)
        t->c_cflag = (t->c_cflag & ~(PARENB | PARODD)) | *bits;
    return r;
}
