/* Stand-in for Windows' kernel32.dll, which is not on this machine (Windows is the host of the suite).
   Only Sleep, as EvdeNia's PRILANEXBatchImageEditor declares it (a 32-bit millisecond count): it waits that long.
   Built by EvdeNia.vbproj into libkernel32.so beside the programs. */
#include <stdint.h>
#include <unistd.h>

void Sleep(uint32_t milliseconds)
{
    usleep((useconds_t)milliseconds * 1000);
}
