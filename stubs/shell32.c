/* Stand-in for ShellExecuteA of the Windows shell32.dll, for this program only: it hands
   lpFile to xdg-open, started and not waited for, and returns 42 when it started, 2 when not
   (ShellExecute reports success with a value above 32). Build as libshell32.so and map
   shell32.dll to it with a dllmap in the program's .exe.config.
   xdg-open is started from a short-lived child, so it is handed to init and leaves no zombie
   in the program (Mono reaps only the processes it started itself). */
#include <spawn.h>
#include <errno.h>
#include <unistd.h>
#include <sys/wait.h>

extern char **environ;

int ShellExecuteA(int hWnd, const char *lpOperation, const char *lpFile,
                  const char *lpParameters, const char *lpDirectory, int nShowCmd)
{
    char *argv[] = { "xdg-open", (char *)lpFile, 0 };
    pid_t child, opener;
    int status;

    if (lpFile == 0 || (child = fork()) < 0)
        return 2;
    if (child == 0)
        _exit(posix_spawnp(&opener, "xdg-open", 0, 0, argv, environ) == 0 ? 0 : 1);
    while (waitpid(child, &status, 0) < 0)
        if (errno != EINTR)
            return 2;
    return WIFEXITED(status) && WEXITSTATUS(status) == 0 ? 42 : 2;
}
