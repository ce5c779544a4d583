/* Part of the stand-ins (see README): a preload library for the tool's Mono process.
   - It lets Mono's SerialPort open a pseudo-terminal. A pty refuses the modem-line requests
     TIOCMBIS, TIOCMBIC and TIOCMGET with ENOTTY; for those alone this answers 0 (no lines set).
   - It stands in for the host's association of .html files: Mono opens a file with Process.Start
     only when it may execute it, and then executes it. For a readable path ending in .html, the
     execute check passes and the execution runs `xdg-open <path>` (found on PATH) instead.
   Everything else passes through untouched. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r < 0 && errno == ENOTTY && (request == TIOCMBIS || request == TIOCMBIC || request == TIOCMGET)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = 0;
        return 0;
    }
    return r;
}

static int is_html(const char *path)
{
    size_t n = path ? strlen(path) : 0;
    return n > 5 && strcmp(path + n - 5, ".html") == 0;
}

int access(const char *path, int mode)
{
    static int (*real_access)(const char *, int);
    if (!real_access)
        real_access = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
    if ((mode & X_OK) && is_html(path) && real_access(path, R_OK) == 0)
        return 0;
    return real_access(path, mode);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    static int (*real_execve)(const char *, char *const[], char *const[]);
    if (!real_execve)
        real_execve = (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
    if (is_html(path)) {
        char *const open_argv[] = {"xdg-open", (char *)path, NULL};
        return execvpe("xdg-open", open_argv, envp);
    }
    return real_execve(path, argv, envp);
}
