/* Stand-in for the Windows kernel32.dll functions that Daldeto declares, built into
   libkernel32.so for Mono. */
#include <time.h>

unsigned int GetTickCount(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (unsigned int)(now.tv_sec * 1000 + now.tv_nsec / 1000000);
}

/* Unix files have no hidden or system attribute: the call succeeds and changes nothing. */
int SetFileAttributesA(const char *fileName, int attributes)
{
    return 1;
}
