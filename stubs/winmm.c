/* Stand-in for Windows' winmm.dll, which does not exist under Mono on Linux.
   Mono finds libwinmm.so beside the exe for the files' `Declare Function timeGetTime Lib "winmm.dll"`.
   timeGetTime: milliseconds from a monotonic clock, 64 bits wide as the files declare it (As Long). */
#include <time.h>

long long timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (long long)ts.tv_sec * 1000 + ts.tv_nsec / 1000000;
}
