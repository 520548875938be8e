/* Stand-in for the modem-control lines (RTS/CTS, DTR/DSR, CD) of the serial port the card reader
 * is plugged into. A Linux pseudo-terminal has none, so Mono's SerialPort.Open fails on it with
 * "Inappropriate ioctl for device" (it always sets DTR). Loaded with LD_PRELOAD into the program
 * that opens the port (see run.sh): when TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC fail on a terminal
 * with ENOTTY or EINVAL, it reports every line raised and accepts the change. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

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
    if (rc == -1 && (errno == ENOTTY || errno == EINVAL) && isatty(fd)) {
        if (request == TIOCMGET) {
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
            return 0;
        }
        if (request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)
            return 0;
    }
    return rc;
}
