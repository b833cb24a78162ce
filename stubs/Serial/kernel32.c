/* Stand-in for Windows' kernel32: only Sleep, which Form1.vb declares as
   Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Long), a 64-bit VB Long. */
#include <errno.h>
#include <time.h>

void Sleep(long long milliseconds)
{
    struct timespec t = { milliseconds / 1000, (milliseconds % 1000) * 1000000L };
    while (nanosleep(&t, &t) == -1 && errno == EINTR)
        ;
}
