/* Stand-in for the Windows shell's Shell32.dll: SHChangeNotify only reports the event it was given. */
#include <stdio.h>

void SHChangeNotify(int wEventID, unsigned int uFlags, const void *dwItem1, const void *dwItem2)
{
    fprintf(stderr, "Shell32 stand-in: SHChangeNotify event 0x%x, flags %u\n", wEventID, uFlags);
}
