/* Stand-in for a real serial port's modem lines, LD_PRELOADed under Mono: a pseudo-terminal refuses
   TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC, so where the real ioctl fails these answer as a port whose
   lines CD, DSR, CTS, DTR and RTS are held. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, request, arg);
    if (r == -1 && request == TIOCMGET) {
        *(int *)arg = TIOCM_CD | TIOCM_DSR | TIOCM_CTS | TIOCM_DTR | TIOCM_RTS;
        return 0;
    }
    if (r == -1 && (request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC))
        return 0;
    return r;
}
