/* Stand-in for the modem-control lines of a USB-UART (shared/MONO.md 4). A pseudo-terminal has
 * none, so it answers TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC with ENOTTY, and Mono's
 * SerialPort.Open fails on it. Preloaded (LD_PRELOAD), this answers those four with success where
 * the device said ENOTTY (TIOCMGET: every line low) and leaves every other call as it was.
 * Build: cc -shared -fPIC -o stubs/tiocm.so stubs/tiocm.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real(fd, request, arg);
    if (result == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET
                                            || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
