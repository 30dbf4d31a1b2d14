/* Stand-in for Windows' shell32.dll, built as libshell32.so: Mono loads it for the program's
 * Declare ... Lib "shell32.dll". ShellExecuteA starts the file as a new process, without
 * waiting for it; the program passes no parameters and no folder, and the verb is always
 * "Open". Like Windows, it answers above 32 when the process started, 32 or below when not. */
#include <errno.h>
#include <pthread.h>
#include <spawn.h>
#include <stdint.h>
#include <stdio.h>
#include <sys/wait.h>

extern char **environ;

/* Collects the process when it ends, so that none is left behind as a zombie. */
static void *reap(void *pid)
{
    waitpid((pid_t)(intptr_t)pid, NULL, 0);
    return NULL;
}

void *ShellExecuteA(void *hwnd, const char *op, const char *file, const char *params,
                    const char *dir, int show)
{
    pid_t pid;
    pthread_t reaper;
    char *argv[] = {(char *)file, NULL};
    fprintf(stderr, "ShellExecuteA: %s (show %d)\n", file, show);
    int err = posix_spawn(&pid, file, NULL, NULL, argv, environ);
    if (err != 0)
        return (void *)(intptr_t)(err == ENOENT ? 2 : 5); /* SE_ERR_FNF, SE_ERR_ACCESSDENIED */
    if (pthread_create(&reaper, NULL, reap, (void *)(intptr_t)pid) == 0)
        pthread_detach(reaper);
    return (void *)42;
}
