/* Stand-in for Windows' kernel32 GetDiskFreeSpaceA, which is not to be had here. Built as
   libkernel32.so beside the exe, where Mono finds it for Declare ... Lib "kernel32". The root
   path is taken with backslashes as slashes ("C:\" is the folder C: of the working folder).
   Counts are scaled so that they fit 32-bit integers. Returns 0 on failure. */
#include <limits.h>
#include <string.h>
#include <sys/statvfs.h>

int GetDiskFreeSpaceA(const char *root, int *sectorsPerCluster, int *bytesPerSector,
                      int *freeClusters, int *totalClusters)
{
    char path[4096];
    struct statvfs fs;
    unsigned long long total, free, perCluster = 1;
    size_t i;

    if (root == NULL || strlen(root) >= sizeof path) return 0;
    for (i = 0; root[i] != '\0'; i++) path[i] = root[i] == '\\' ? '/' : root[i];
    path[i] = '\0';
    if (statvfs(path, &fs) != 0) return 0;

    total = (unsigned long long)fs.f_blocks;
    free = (unsigned long long)fs.f_bavail;
    while (total > INT_MAX) {
        total /= 2;
        free /= 2;
        perCluster *= 2;
    }
    *sectorsPerCluster = (int)perCluster;
    *bytesPerSector = (int)fs.f_frsize;
    *freeClusters = (int)free;
    *totalClusters = (int)total;
    return 1;
}
