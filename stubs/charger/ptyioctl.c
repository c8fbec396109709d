/* Stand-in helper for the charger stand-in (not part of the program): an LD_PRELOAD library that
 * lets Mono's SerialPort use a pty, and read, as the program's serial code expects on Windows.
 * - Mono sets DTR/RTS with the modem-line ioctls, which a pty refuses with ENOTTY; for those four
 *   requests ioctl() then answers success (TIOCMGET reads as no lines set). Any fd given one of
 *   them is taken as a serial port for the two points below.
 * - Mono's ReadExisting waits forever for data when none is there (it polls with no timeout,
 *   then reads 0 bytes); on Windows it returns "" at once. Such a poll on a serial port answers
 *   "readable" at once, and read() then waits for the first byte itself, up to 1 s (a read of 0
 *   bytes does not wait; a read that gets nothing fails with EAGAIN, as a read timeout).
 * - A tty holds at most 4095 unread bytes, and the program reads each reply with one Read (the
 *   7686-byte preset replies too), so read() keeps reading while more bytes follow within 100 ms,
 *   until it has the count asked for.
 * Build: gcc -shared -fPIC -o ptyioctl.so ptyioctl.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <poll.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static char serial[1024];

static int is_serial(int fd)
{
    return fd >= 0 && fd < 1024 && serial[fd];
}

static int real_poll(struct pollfd *fds, nfds_t n, int timeout)
{
    static int (*real)(struct pollfd *, nfds_t, int);

    if (!real)
        real = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    return real(fds, n, timeout);
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, request, arg);
    if (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) {
        if (fd >= 0 && fd < 1024)
            serial[fd] = 1;
        if (r == -1 && errno == ENOTTY) {
            if (request == TIOCMGET && arg)
                *(int *)arg = 0;
            errno = 0;
            return 0;
        }
    }
    return r;
}

int poll(struct pollfd *fds, nfds_t n, int timeout)
{
    int r;

    if (n == 1 && timeout < 0 && is_serial(fds[0].fd) && (fds[0].events & POLLIN)) {
        r = real_poll(fds, 1, 0);
        if (r == 0) {
            fds[0].revents = POLLIN;
            r = 1;
        }
        return r;
    }
    return real_poll(fds, n, timeout);
}

ssize_t read(int fd, void *buf, size_t count)
{
    static ssize_t (*real)(int, void *, size_t);
    struct pollfd p = { fd, POLLIN, 0 };
    ssize_t r, more;

    if (!real)
        real = (ssize_t (*)(int, void *, size_t))dlsym(RTLD_NEXT, "read");
    if (!is_serial(fd) || count == 0)
        return real(fd, buf, count);
    real_poll(&p, 1, 1000);
    r = real(fd, buf, count);
    while (r > 0 && (size_t)r < count && real_poll(&p, 1, 100) == 1 &&
           (more = real(fd, (char *)buf + r, count - r)) > 0)
        r += more;
    return r;
}

int close(int fd)
{
    static int (*real)(int);

    if (!real)
        real = (int (*)(int))dlsym(RTLD_NEXT, "close");
    if (fd >= 0 && fd < 1024)
        serial[fd] = 0;
    return real(fd);
}
