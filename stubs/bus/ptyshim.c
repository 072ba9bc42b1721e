/* LD_PRELOAD library for the program's process, not part of the program: Mono's SerialPort.Open
   sets DTR/RTS with the modem-line ioctls, which a pseudo-terminal refuses (ENOTTY since Linux
   5.13). For those four requests a refusal is turned into success, with all lines reported on. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long req, ...)
{
    static int (*echt)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!echt) echt = (int (*)(int, unsigned long, ...)) dlsym(RTLD_NEXT, "ioctl");
    int r = echt(fd, req, arg);
    if (r == -1 && (errno == ENOTTY || errno == EINVAL) &&
        (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
        if (req == TIOCMGET) *(int *) arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
