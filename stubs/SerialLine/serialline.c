/* Serial line helper for the controller stand-in: preload into mono (LD_PRELOAD=serialline.so) so that
   SerialPort.Open works on a pseudo-terminal. A pty has no modem lines, so the modem-line ioctls fail
   with ENOTTY; here they succeed (TIOCMGET reports no lines set). A read timeout is kept, see poll below. Build: gcc -shared -fPIC -o serialline.so serialline.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <poll.h>
#include <sys/ioctl.h>
#include <time.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg) *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return r;
}

/* Mono restarts an interrupted poll of a serial port with the whole read timeout, so while the garbage
   collector's signals come more often than the timeout, a read never times out. For one terminal, an
   interrupted poll here goes on with the time that is left. */
int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    static int (*real_poll)(struct pollfd *, nfds_t, int);
    if (!real_poll) real_poll = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    if (nfds != 1 || timeout <= 0 || !isatty(fds[0].fd)) return real_poll(fds, nfds, timeout);
    struct timespec t0, t;
    clock_gettime(CLOCK_MONOTONIC, &t0);
    int r, left = timeout;
    while ((r = real_poll(fds, nfds, left)) == -1 && errno == EINTR) {
        clock_gettime(CLOCK_MONOTONIC, &t);
        left = timeout - (int)((t.tv_sec - t0.tv_sec) * 1000 + (t.tv_nsec - t0.tv_nsec) / 1000000);
        if (left <= 0) { fds[0].revents = 0; return 0; }
    }
    return r;
}
