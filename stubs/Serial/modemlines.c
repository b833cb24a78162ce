/* Stand-in for a real serial port's modem lines, LD_PRELOADed under Mono: a pseudo-terminal refuses
   TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC, so where the real ioctl fails these answer as a port whose
   lines CD, DSR, CTS, DTR and RTS are held. And as on a real port, whose writes have gone out by the
   time they return, discarding the output buffer of a pseudo-terminal drops nothing already written
   (there it would drop the bytes waiting at the far end). */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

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

int tcflush(int fd, int queue)
{
    static int (*real)(int, int);
    struct stat st;

    if (!real)
        real = (int (*)(int, int))dlsym(RTLD_NEXT, "tcflush");
    if (fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143) {
        if (queue == TCOFLUSH)
            return 0;
        if (queue == TCIOFLUSH)
            queue = TCIFLUSH;
    }
    return real(fd, queue);
}
