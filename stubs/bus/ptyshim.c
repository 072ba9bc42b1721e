/* LD_PRELOAD library for the program's process, not part of the program: Mono's SerialPort.Open
   sets DTR/RTS with the modem-line ioctls and a baud rate such as 28800 with the serial-driver
   ioctls, which a pseudo-terminal refuses (ENOTTY since Linux 5.13). For those requests a refusal
   is turned into success: all modem lines on, and a serial driver with a base rate of 115200. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <linux/serial.h>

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
        (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC ||
         req == TIOCGSERIAL || req == TIOCSSERIAL)) {
        if (req == TIOCMGET) *(int *) arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        if (req == TIOCGSERIAL) {
            memset(arg, 0, sizeof(struct serial_struct));
            ((struct serial_struct *) arg)->baud_base = 115200;
        }
        return 0;
    }
    return r;
}
