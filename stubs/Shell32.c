/* Stand-in for the Windows shell's Shell32.dll: SHChangeNotify only reports the event it was given. */
#include <stdio.h>

long long SHChangeNotify(long long wEventID, long long uFlags, long long dwItem1, long long dwItem2)
{
    fprintf(stderr, "Shell32 stand-in: SHChangeNotify event 0x%llx, flags %lld\n", wEventID, uFlags);
    return 0;
}
