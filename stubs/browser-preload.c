/* Stand-in glue, not part of the program: a preload library for Mono on Linux.
   Mono's shell-execute of a web address looks for a program of that name and, finding none,
   fails. This makes its search find names beginning http:/ or https:/ (access and stat), and
   turns the execve of such a name into a run of the browser stand-in named by BROWSER_STUB. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <string.h>
#include <stdlib.h>
#include <unistd.h>
#include <sys/stat.h>

static const char *address(const char *path)
{
    const char *p = strstr(path, "http");
    while (p && !(strncmp(p, "http:/", 6) == 0 || strncmp(p, "https:/", 7) == 0))
        p = strstr(p + 1, "http");
    return p && (p == path || p[-1] == '/') ? p : NULL;
}

int access(const char *path, int mode)
{
    static int (*real)(const char *, int);
    if (address(path)) return 0;
    if (!real) real = dlsym(RTLD_NEXT, "access");
    return real(path, mode);
}

int stat(const char *path, struct stat *buf)
{
    static int (*real)(const char *, struct stat *);
    if (address(path)) {
        memset(buf, 0, sizeof *buf);
        buf->st_mode = S_IFREG | 0755;
        return 0;
    }
    if (!real) real = dlsym(RTLD_NEXT, "stat");
    return real(path, buf);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    static int (*real)(const char *, char *const[], char *const[]);
    const char *url = address(path);
    const char *browser = getenv("BROWSER_STUB");
    if (!real) real = dlsym(RTLD_NEXT, "execve");
    if (url && browser) {
        char *const args[] = { (char *)browser, (char *)url, NULL };
        return real(browser, args, envp);
    }
    return real(path, argv, envp);
}
