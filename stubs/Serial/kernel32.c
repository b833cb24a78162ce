/* Stand-in for Windows' kernel32: only Sleep, which Form1.vb declares as
   Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer), a 32-bit DWORD. */
#include <errno.h>
#include <time.h>

void Sleep(unsigned int milliseconds)
{
    struct timespec t = { milliseconds / 1000, (milliseconds % 1000) * 1000000L };
    while (nanosleep(&t, &t) == -1 && errno == EINTR)
        ;
}
