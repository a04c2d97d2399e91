/*
 * Stand-in for Windows' kernel32 on Linux: the one function podHack 2 declares from it,
 * GetDiskFreeSpaceExA (Functions.GetFreeSpace and GetTotalSpace), answered from statvfs.
 * The program's build compiles it into libkernel32.so beside podHack2.exe, where Mono finds it.
 */
#include <stdint.h>
#include <sys/statvfs.h>

int GetDiskFreeSpaceExA(const char *directory, int64_t *freeToCaller, int64_t *totalBytes, int64_t *totalFreeBytes)
{
    struct statvfs disk;

    if (directory == 0 || statvfs(directory, &disk) != 0)
        return 0;
    if (freeToCaller)
        *freeToCaller = (int64_t)disk.f_bavail * disk.f_frsize;
    if (totalBytes)
        *totalBytes = (int64_t)disk.f_blocks * disk.f_frsize;
    if (totalFreeBytes)
        *totalFreeBytes = (int64_t)disk.f_bfree * disk.f_frsize;
    return 1;
}
