/* Stands in for the two Windows shell calls of Help (frmMain.StartDoc): GetDesktopWindow of
 * user32 and ShellExecuteA of shell32, which this machine lacks. ShellExecuteA opens an existing
 * file with xdg-open in the background (where that command exists), writes "open <file>" to
 * stderr and returns a value above 32; a missing file gives 2 (file not found).
 * stubs/env builds it as libuser32.so and libshell32.so in stubs/winshell/ and puts that folder
 * on LD_LIBRARY_PATH, where Mono finds both Declares.
 * Build: gcc -shared -fPIC -o winshell/libuser32.so winshell.c, and again as libshell32.so */
#include <limits.h>
#include <stdio.h>
#include <sys/wait.h>
#include <unistd.h>

int GetDesktopWindow(void)
{
    return 1;
}

int ShellExecuteA(int hWnd, const char *op, const char *file, const char *params, const char *dir, int show)
{
    char path[PATH_MAX];
    snprintf(path, sizeof path, "%s", file ? file : "");
    for (char *p = path; *p; p++)
        if (*p == '\\')
            *p = '/';
    if (access(path, F_OK) != 0)
        return 2;
    pid_t child = fork();
    if (child == 0) {
        /* The grandchild runs the viewer detached, so nothing waits for it. */
        setsid();
        if (fork() == 0)
            execlp("xdg-open", "xdg-open", path, (char *)NULL);
        _exit(0);
    }
    if (child > 0)
        waitpid(child, NULL, 0);
    fprintf(stderr, "open %s\n", path);
    return 42;
}
