/* Stand-in for Windows' winmm.dll, which does not exist under Mono on Linux.
   Mono finds libwinmm.so beside the exe for the files' `Declare Function timeGetTime Lib "winmm.dll"`.
   timeGetTime: milliseconds from a monotonic clock, as a 32-bit DWORD that wraps, as the files declare it (As UInteger). */
#include <time.h>

unsigned int timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (unsigned int)((unsigned long long)ts.tv_sec * 1000 + ts.tv_nsec / 1000000);
}
