/* Stand-in for kernel32.dll on Linux, built as libkernel32.so and mapped to it by the
 * <dllmap> in src/App.config. Only GetShortPathNameA, the one function the clock calls.
 * Linux paths have no short (8.3) form, so a file's short path is its own path. */
#include <string.h>
#include <unistd.h>

int GetShortPathNameA(const char *longPath, char *shortPath, int bufferLength)
{
    char unixPath[4096];
    size_t length = strlen(longPath);
    size_t i;

    if (length >= sizeof unixPath)
        return 0;
    /* Windows separators are read as '/', as MONO_IOMAP does for the program's own paths. */
    for (i = 0; i <= length; i++)
        unixPath[i] = longPath[i] == '\\' ? '/' : longPath[i];
    if (access(unixPath, F_OK) != 0)
        return 0;
    if (shortPath == NULL || length + 1 > (size_t)bufferLength)
        return (int)length + 1;
    memcpy(shortPath, longPath, length + 1);
    return (int)length;
}
