/* Stand-in for Windows' URL association (ShellExecute on an http URL), loaded into mono with
 * LD_PRELOAD. Debian's Mono 6.8 first looks the URL up as a program and, when that fails, finds
 * xdg-open but never runs it, so Process.Start on a URL throws. Here a path that ends in a URL
 * is reported as an executable file, and running it runs xdg-open (stubs/xdg-open) on the URL. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

/* The URL at the end of a path such as /cwd/http://host/page, or NULL. */
static const char *url_in(const char *path)
{
    const char *scheme = path ? strstr(path, "://") : NULL;
    if (!scheme)
        return NULL;
    while (scheme > path && scheme[-1] != '/')
        scheme--;
    return scheme;
}

int access(const char *path, int mode)
{
    static int (*real)(const char *, int);
    if (url_in(path))
        return 0;
    if (!real)
        real = dlsym(RTLD_NEXT, "access");
    return real(path, mode);
}

int stat(const char *path, struct stat *buf)
{
    static int (*real)(const char *, struct stat *);
    if (url_in(path)) {
        memset(buf, 0, sizeof *buf);
        buf->st_mode = S_IFREG | 0755;
        return 0;
    }
    if (!real)
        real = dlsym(RTLD_NEXT, "stat");
    return real(path, buf);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    static int (*real)(const char *, char *const[], char *const[]);
    const char *url = url_in(path);
    if (url) {
        char *const open[] = { "xdg-open", (char *)url, NULL };
        return execvpe("xdg-open", open, envp);
    }
    if (!real)
        real = dlsym(RTLD_NEXT, "execve");
    return real(path, argv, envp);
}
