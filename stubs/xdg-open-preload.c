/* Stand-in support for the desktop's URL opener (see xdg-open beside this file).
   Mono 6.8's Process.Start("http://...") first tries to run the address as a program and then
   finds xdg-open on PATH but never starts it. Loaded with LD_PRELOAD, this library makes a missing
   path that holds an http:, https: or mailto: address look executable, and runs xdg-open from PATH
   with that address when Mono tries to execute it. Other paths pass through unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

static const char *address(const char *path)
{
    const char *marks[] = { "https:", "http:", "mailto:" };
    for (int i = 0; i < 3; i++) {
        const char *at = path ? strstr(path, marks[i]) : NULL;
        if (at) return at;
    }
    return NULL;
}

static int missing(const char *path)
{
    int (*real_access)(const char *, int) = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
    return real_access(path, F_OK) != 0;
}

int access(const char *path, int mode)
{
    int (*real_access)(const char *, int) = (int (*)(const char *, int))dlsym(RTLD_NEXT, "access");
    if (address(path) && missing(path)) return 0;
    return real_access(path, mode);
}

int stat(const char *path, struct stat *st)
{
    int (*real_stat)(const char *, struct stat *) = (int (*)(const char *, struct stat *))dlsym(RTLD_NEXT, "stat");
    if (address(path) && missing(path)) {
        memset(st, 0, sizeof *st);
        st->st_mode = S_IFREG | 0755;
        return 0;
    }
    return real_stat(path, st);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    int (*real_execve)(const char *, char *const[], char *const[]) =
        (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
    if (address(path) && missing(path)) {
        char *const opener[] = { "xdg-open", (char *)address(path), NULL };
        execvpe("xdg-open", opener, envp);
        return -1;
    }
    return real_execve(path, argv, envp);
}
