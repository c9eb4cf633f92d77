/* Stand-in for the Windows kernel32 functions that CamFlyer declares, for Linux.
   A process handle is the process id, and memory is really copied from and to the
   other process with process_vm_readv and process_vm_writev. */
#define _GNU_SOURCE
#include <stdint.h>
#include <sys/uio.h>
#include <time.h>

intptr_t OpenProcess(int access, int inherit, int pid)
{
    return pid;
}

static int copy(intptr_t process, int address, void *buffer, int size, int write)
{
    struct iovec local = { buffer, size };
    struct iovec remote = { (void *)(uintptr_t)(uint32_t)address, size };
    ssize_t done = write ? process_vm_writev(process, &local, 1, &remote, 1, 0)
                         : process_vm_readv(process, &local, 1, &remote, 1, 0);
    return done == size;
}

int ReadProcessMemory(intptr_t process, int address, void *buffer, int size, int done)
{
    return copy(process, address, buffer, size, 0);
}

int WriteProcessMemory(intptr_t process, int address, void *buffer, int size, int done)
{
    return copy(process, address, buffer, size, 1);
}

/* The stand-in game's pages are already readable and writable. */
int VirtualProtectEx(intptr_t process, int address, int size, int protect, int old)
{
    return 1;
}

/* No speaker here: the beep only takes its time. */
int Beep(int frequency, int duration)
{
    struct timespec wait = { duration / 1000, duration % 1000 * 1000000L };
    nanosleep(&wait, NULL);
    return 1;
}
