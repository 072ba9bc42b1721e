/* Stand-in for the modem lines of a serial port, for Mono on a pseudo-terminal (LD_PRELOAD).
 * Mono's SerialPort.Open always sets DTR and RTS; a pseudo-terminal has no modem lines and
 * answers those ioctls with ENOTTY, so the open fails. Here they succeed (and read as all off);
 * every other call is the real one.
 * Build: cc -shared -fPIC -o pty_ioctl.so pty_ioctl.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...) {
    static int (*echt)(int, unsigned long, void *);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!echt) echt = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int ergebnis = echt(fd, request, arg);
    if (ergebnis == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET) *(int *)arg = 0;
        return 0;
    }
    return ergebnis;
}
