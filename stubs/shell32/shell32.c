/* Stand-in for Windows' shell32.dll, which can't be had here: only ShellExecuteA, with which the
   program opens its website. Mono loads this libshell32.so for "shell32.dll" from beside the
   calling assembly. It hands lpFile to xdg-open, the desktop's own opener, and returns a value
   over 32 when the opener starts, 32 or less when it can't, as the Windows call does. */
#include <spawn.h>
#include <stdint.h>

extern char **environ;

intptr_t ShellExecuteA(void *hwnd, const char *lpOperation, const char *lpFile,
                       const char *lpParameters, const char *lpDirectory, int nShowCmd)
{
    char *argv[] = {"xdg-open", (char *)lpFile, 0};
    pid_t opener;

    if (posix_spawnp(&opener, "xdg-open", 0, 0, argv, environ) != 0)
        return 2; /* SE_ERR_FNF: the opener was not found */
    return 33;
}
