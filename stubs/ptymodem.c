/* Stands in for the modem lines of the radio's USB serial adapter (FTDI) on a Linux
 * pseudo-terminal. Mono's SerialPort reads and sets DTR/RTS with ioctl TIOCMGET, TIOCMSET,
 * TIOCMBIS and TIOCMBIC, which the kernel refuses on a pty (ENOTTY/EINVAL), so Open fails.
 * Loaded with LD_PRELOAD, this answers those four where the kernel refuses them, keeping the
 * line state per file descriptor (at first DTR and RTS from the host, CTS, DSR and CD from the
 * radio); every other call passes through unchanged.
 * Build: gcc -shared -fPIC -o ptymodem.so ptymodem.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

#define MAXFD 4096
static int lines[MAXFD];
static char known[MAXFD];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int rc = real(fd, request, arg);
    if (rc == 0 || (errno != ENOTTY && errno != EINVAL) || fd < 0 || fd >= MAXFD ||
        (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC))
        return rc;
    if (!known[fd]) {
        lines[fd] = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
        known[fd] = 1;
    }
    int *bits = arg;
    switch (request) {
    case TIOCMGET: *bits = lines[fd]; break;
    case TIOCMSET: lines[fd] = *bits; break;
    case TIOCMBIS: lines[fd] |= *bits; break;
    case TIOCMBIC: lines[fd] &= ~*bits; break;
    }
    errno = 0;
    return 0;
}
