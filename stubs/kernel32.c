/* Stand-in for the Windows kernel32 library, which Mono cannot load here.
   ModVariables.PauseIt declares GetTickCount from "kernel32"; Mono finds this file,
   built as libkernel32.so beside BidEuchre.exe. Milliseconds from a monotonic clock,
   as an unsigned 32-bit count. */
#include <stdint.h>
#include <time.h>

uint32_t GetTickCount(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (uint32_t)(now.tv_sec * 1000ULL + now.tv_nsec / 1000000);
}
