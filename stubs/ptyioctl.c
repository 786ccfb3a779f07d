/* Stand-in for the modem lines of a serial port on a pty: Mono's SerialPort sets DTR and RTS with
   TIOCM ioctls, which a pty refuses with ENOTTY. Preloaded (LD_PRELOAD), this wraps ioctl and
   answers those requests with success (no lines set) when the kernel refuses them.
   Build: gcc -shared -fPIC -o ptyioctl.so ptyioctl.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*echt)(int, unsigned long, void *);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!echt)
        echt = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int ergebnis = echt(fd, request, arg);
    if (ergebnis == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return ergebnis;
}
