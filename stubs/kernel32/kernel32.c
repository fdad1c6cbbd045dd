/* Stand-in for the two kernel32 timer calls that TasteMitZweiDrähten_einprägen declares
 * (Lib "kernel32"): built into libkernel32.so beside MasterOfMorse.exe, where Mono finds it.
 * The counter is CLOCK_MONOTONIC in nanoseconds, so the frequency is 10^9 per second. */
#include <stdint.h>
#include <time.h>

int QueryPerformanceFrequency(int64_t *f)
{
    *f = 1000000000LL;
    return 1;
}

int QueryPerformanceCounter(int64_t *c)
{
    struct timespec ts;
    if (clock_gettime(CLOCK_MONOTONIC, &ts) != 0)
        return 0;
    *c = (int64_t)ts.tv_sec * 1000000000LL + ts.tv_nsec;
    return 1;
}
