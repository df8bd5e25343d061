/*
 * Stand-in for a USB-COM adapter's modem lines (RTS, DTR, CTS, ...), for LD_PRELOAD.
 * A pty has no modem lines: its ioctl refuses TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC with
 * ENOTTY, so Mono's SerialPort.Open throws "Inappropriate ioctl for device". Where the real
 * call says ENOTTY to one of those four, this answers success (TIOCMGET: no line raised);
 * every other call is passed through as it is.
 * Build: gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int result;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
