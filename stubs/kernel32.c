/* Stand-in for Windows' kernel32.dll, which Mono on Linux lacks: it exports the calls that
   DropScanner makes and does their work with Linux's own calls. Build it with
   gcc -shared -fPIC -o stubs/kernel32.so stubs/kernel32.c and put it in with LD_PRELOAD. */
#include <dlfcn.h>

/* Loads a shared library; NULL when there is none by that name (msftedit.dll isn't here). */
void *LoadLibrary(const char *fileName)
{
    return dlopen(fileName, RTLD_NOW);
}
