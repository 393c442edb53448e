/* Stand-in for Windows kernel32, built as libkernel32.so: GetSystemDirectoryA only, for
 * garmeria's trial check (CheckZuCe). The system folder is the one named by the environment
 * variable GARMERIA_SYSTEM_DIR (default /tmp), so each run or test can have its own. */
#include <stdlib.h>
#include <string.h>

long GetSystemDirectoryA(char *buffer, long size)
{
    const char *dir = getenv("GARMERIA_SYSTEM_DIR");
    long len;
    if (!dir || !*dir) dir = "/tmp";
    len = (long)strlen(dir);
    if (!buffer || size <= len) return len + 1;
    memcpy(buffer, dir, len + 1);
    return len;
}
