/* Stand-in for Windows' kernel32.dll, which Mono on Linux lacks: it exports the calls that
   DropScanner makes and does their work with Linux's own calls. Build it with
   gcc -shared -fPIC -o stubs/kernel32.so stubs/kernel32.c and put it in with LD_PRELOAD. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdint.h>
#include <sys/uio.h>

/* Loads a shared library; NULL when there is none by that name (msftedit.dll isn't here). */
void *LoadLibrary(const char *fileName)
{
    return dlopen(fileName, RTLD_NOW);
}

/* The handle is the process id itself. */
void *OpenProcess(unsigned access, int inheritHandle, unsigned processId)
{
    return (void *)(uintptr_t)processId;
}

/* Reads size bytes at address in the process; fails when fewer came back. */
int ReadProcessMemory(void *process, void *address, void *buffer, size_t size, size_t *read)
{
    struct iovec local = { buffer, size }, remote = { address, size };
    ssize_t n = process_vm_readv((pid_t)(uintptr_t)process, &local, 1, &remote, 1, 0);
    if (read)
        *read = n < 0 ? 0 : (size_t)n;
    return n == (ssize_t)size;
}

int CloseHandle(void *handle)
{
    return 1;
}
