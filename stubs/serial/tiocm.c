/* A stand-in for the modem lines of a real serial port: an LD_PRELOAD shim that lets the
 * modem-line ioctls (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC) succeed on a pseudo-terminal, so
 * Mono's SerialPort.Open (libMonoPosixHelper set_signal/get_signals) works on a socat pty.
 *
 * Build: gcc -shared -fPIC -o tiocm.so tiocm.c -ldl
 * Use:   LD_PRELOAD=/path/to/tiocm.so mono program.exe
 *
 * The real ioctl is tried first; only when it fails with ENOTTY or EINVAL (a pty has no modem
 * lines) is the request answered from a per-descriptor copy of the lines, which starts with
 * DTR, RTS, CTS, DSR and CD up. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

#define MAXFD 4096

static int lines[MAXFD];
static unsigned char known[MAXFD];

typedef int (*ioctl_fn)(int, unsigned long, ...);

int ioctl(int fd, unsigned long request, ...)
{
    static ioctl_fn real;
    va_list ap;
    void *arg;
    int rc, saved;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if (!real)
        real = (ioctl_fn)dlsym(RTLD_NEXT, "ioctl");

    rc = real(fd, request, arg);
    if (rc == 0 || fd < 0 || fd >= MAXFD || arg == 0)
        return rc;
    if (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC)
        return rc;
    saved = errno;
    if (saved != ENOTTY && saved != EINVAL)
        return rc;

    if (!known[fd]) {
        lines[fd] = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
        known[fd] = 1;
    }
    switch (request) {
    case TIOCMGET: *(int *)arg = lines[fd]; break;
    case TIOCMSET: lines[fd] = *(int *)arg; break;
    case TIOCMBIS: lines[fd] |= *(int *)arg; break;
    case TIOCMBIC: lines[fd] &= ~*(int *)arg; break;
    }
    errno = 0;
    return 0;
}
