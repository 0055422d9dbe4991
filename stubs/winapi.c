/*
 * Stand-in for the few Windows DLL functions the program declares (shell32 and advapi32.dll).
 * Built twice by stubs/xp.sh, as libshell32.so and libadvapi32.so, which Mono finds on
 * LD_LIBRARY_PATH. The recycle bin of a drive is the folder RECYCLER under its root path.
 */
#define _XOPEN_SOURCE 700
#include <ftw.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* Laid out as the caller's SHQUERYRBINFO: an Int32, then two 64-bit values as Int32 halves. */
typedef struct {
    int cbSize;
    unsigned int sizeLow, sizeHigh;
    unsigned int countLow, countHigh;
} SHQUERYRBINFO;

static unsigned long long bin_size, bin_count;

static void bin_path(const char *root, char *out, size_t len)
{
    size_t i;
    snprintf(out, len, "%s/RECYCLER", root ? root : "");
    for (i = 0; out[i]; i++)
        if (out[i] == '\\')
            out[i] = '/';
}

static int count_file(const char *path, const struct stat *st, int type, struct FTW *ftw)
{
    (void)path; (void)ftw;
    if (type == FTW_F) {
        bin_size += (unsigned long long)st->st_size;
        bin_count++;
    }
    return 0;
}

static int remove_entry(const char *path, const struct stat *st, int type, struct FTW *ftw)
{
    (void)st; (void)type;
    if (ftw->level > 0)
        remove(path);
    return 0;
}

int IsUserAnAdmin(void)
{
    return geteuid() == 0;
}

int SHQueryRecycleBinA(const char *root, SHQUERYRBINFO *info)
{
    char dir[4096];
    bin_path(root, dir, sizeof dir);
    bin_size = bin_count = 0;
    nftw(dir, count_file, 16, FTW_PHYS);
    info->sizeLow = (unsigned int)bin_size;
    info->sizeHigh = (unsigned int)(bin_size >> 32);
    info->countLow = (unsigned int)bin_count;
    info->countHigh = (unsigned int)(bin_count >> 32);
    return 0;
}

int SHEmptyRecycleBinA(int hwnd, const char *root, int flags)
{
    char dir[4096];
    (void)hwnd; (void)flags;
    bin_path(root, dir, sizeof dir);
    nftw(dir, remove_entry, 16, FTW_DEPTH | FTW_PHYS);
    return 0;
}

int SHUpdateRecycleBinIcon(void)
{
    return 0;
}

/* No idle tasks are queued here; the call is written to the tools' log so a run can be read back. */
int ProcessIdleTasks(void)
{
    const char *log = getenv("SSC_TOOLS_LOG");
    FILE *f = log ? fopen(log, "a") : NULL;
    if (f) {
        fputs("ProcessIdleTasks\n", f);
        fclose(f);
    }
    return 0;
}
