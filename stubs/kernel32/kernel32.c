/* Stand-in for kernel32's GlobalMemoryStatusEx: fills MEMORYSTATUSEX from this machine's
 * memory and swap figures in /proc/meminfo. The page file is the commit limit, as on Windows:
 * physical memory plus swap. Mono reaches it through the dllmap in SMGRpro.exe.config. */
#include <stdint.h>
#include <stdio.h>
#include <string.h>

typedef struct {
    uint32_t dwLength;
    uint32_t dwMemoryLoad;
    uint64_t ullTotalPhys;
    uint64_t ullAvailPhys;
    uint64_t ullTotalPageFile;
    uint64_t ullAvailPageFile;
    uint64_t ullTotalVirtual;
    uint64_t ullAvailVirtual;
    uint64_t ullAvailExtendedVirtual;
} MEMORYSTATUSEX;

/* The value of one "Name: n kB" line, in bytes; 0 where it is missing. */
static uint64_t meminfo(const char *name)
{
    char line[256];
    unsigned long long kb = 0;
    size_t len = strlen(name);
    FILE *f = fopen("/proc/meminfo", "r");
    if (!f)
        return 0;
    while (fgets(line, sizeof line, f))
        if (strncmp(line, name, len) == 0 && line[len] == ':') {
            sscanf(line + len + 1, "%llu", &kb);
            break;
        }
    fclose(f);
    return (uint64_t)kb * 1024;
}

int GlobalMemoryStatusEx(MEMORYSTATUSEX *status)
{
    if (status->dwLength != sizeof(MEMORYSTATUSEX))
        return 0;
    status->ullTotalPhys = meminfo("MemTotal");
    status->ullAvailPhys = meminfo("MemAvailable");
    status->ullTotalPageFile = status->ullTotalPhys + meminfo("SwapTotal");
    status->ullAvailPageFile = status->ullAvailPhys + meminfo("SwapFree");
    status->dwMemoryLoad = status->ullTotalPhys ? (uint32_t)(100 - status->ullAvailPhys * 100 / status->ullTotalPhys) : 0;
    /* The user address space of a 64-bit process. */
    status->ullTotalVirtual = 0x7FFFFFFE0000ULL;
    status->ullAvailVirtual = status->ullTotalVirtual - meminfo("VmSize");
    status->ullAvailExtendedVirtual = 0;
    return 1;
}
