/* Stand-in for kernel32.dll's GetDiskFreeSpaceExA, a Windows call that Mono cannot find here.
   Built into libkernel32.so beside the program, where Mono looks for "kernel32".
   It answers from statvfs: an empty path is the current folder, and a path that names no
   folder is taken at its nearest existing parent. Returns nonzero on success, 0 on failure. */
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <limits.h>
#include <sys/statvfs.h>

int GetDiskFreeSpaceExA(const char *path, int64_t *available, int64_t *total, int64_t *free_bytes)
{
    char dir[PATH_MAX];
    struct statvfs fs;

    snprintf(dir, sizeof dir, "%s", path && *path ? path : ".");
    while (statvfs(dir, &fs) != 0) {
        char *slash = strrchr(dir, '/');
        if (strcmp(dir, "/") == 0 || strcmp(dir, ".") == 0)
            return 0;
        if (slash == NULL)
            strcpy(dir, ".");
        else if (slash == dir)
            dir[1] = '\0';
        else
            *slash = '\0';
    }
    *available = (int64_t)fs.f_bavail * fs.f_frsize;
    *total = (int64_t)fs.f_blocks * fs.f_frsize;
    *free_bytes = (int64_t)fs.f_bfree * fs.f_frsize;
    return 1;
}
