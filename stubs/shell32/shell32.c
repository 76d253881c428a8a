/* Stand-in for Windows' shell32.dll, which can't be had here: only ShellExecuteA, with which the
   program opens its website. Mono loads this libshell32.so for "shell32.dll" from beside the
   calling assembly. It hands lpFile to xdg-open, the desktop's own opener, started in lpDirectory
   unless that is empty, and returns a value over 32 when the opener starts, 32 or less when it
   can't, as the Windows call does. */
#define _GNU_SOURCE
#include <spawn.h>
#include <stdint.h>

extern char **environ;

intptr_t ShellExecuteA(void *hwnd, const char *lpOperation, const char *lpFile,
                       const char *lpParameters, const char *lpDirectory, int nShowCmd)
{
    char *argv[] = {"xdg-open", (char *)lpFile, 0};
    pid_t opener;
    posix_spawn_file_actions_t actions;
    int failed;

    posix_spawn_file_actions_init(&actions);
    if (lpDirectory && *lpDirectory)
        posix_spawn_file_actions_addchdir_np(&actions, lpDirectory);
    failed = posix_spawnp(&opener, "xdg-open", &actions, 0, argv, environ);
    posix_spawn_file_actions_destroy(&actions);
    if (failed)
        return 2; /* SE_ERR_FNF: the opener or the directory was not found */
    return 33;
}
