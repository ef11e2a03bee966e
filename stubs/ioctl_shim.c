/* Test shim for the device stand-in: Mono's SerialPort.Open sets the DTR/RTS lines, which a
 * pseudo-terminal refuses with ENOTTY. Loaded with LD_PRELOAD into the program's Mono process, it
 * lets TIOCMBIS/TIOCMBIC/TIOCMGET/TIOCMSET succeed when the real call fails with ENOTTY
 * (TIOCMGET answers 0 lines). Build: gcc -shared -fPIC -o ioctl_shim.so ioctl_shim.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long req, ...) {
    va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
    static int (*real)(int, unsigned long, ...);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r < 0 && errno == ENOTTY && (req == TIOCMBIS || req == TIOCMBIC || req == TIOCMGET || req == TIOCMSET)) {
        if (req == TIOCMGET && arg) *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return r;
}
