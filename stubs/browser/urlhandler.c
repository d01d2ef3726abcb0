/* Browser stand-in, part 1: an LD_PRELOAD library for Mono's Process.Start(url) on Linux.
 * Mono looks for "<dir>/<url>" as a program in the working directory and on PATH. While the
 * variable URL_HANDLER names a script, a path that does not exist and whose last part begins with
 * "<scheme>:" looks executable here, and running it runs "$URL_HANDLER <url>" instead. Every other
 * path, and every call while URL_HANDLER is unset, goes to libc unchanged. */
#define _GNU_SOURCE
#include <ctype.h>
#include <dlfcn.h>
#include <errno.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

static int (*real_access)(const char *, int);
static int (*real_stat)(const char *, struct stat *);
static int (*real_execve)(const char *, char *const[], char *const[]);

/* Returns the url inside "<dir>/<scheme>:...", or NULL when path is no such url or really exists. */
static const char *url_in(const char *path) {
    if (!real_access) real_access = dlsym(RTLD_NEXT, "access");
    if (!path || !getenv("URL_HANDLER")) return NULL;
    for (const char *p = strchr(path, '/'); p; p = strchr(p + 1, '/')) {
        const char *s = p + 1;
        if (!isalpha((unsigned char)*s)) continue;
        while (isalnum((unsigned char)*s) || *s == '+' || *s == '-' || *s == '.') s++;
        if (*s == ':') return real_access(path, F_OK) == 0 ? NULL : p + 1;
        if (*s == '/' || *s == 0) continue;
    }
    return NULL;
}

int access(const char *path, int mode) {
    if (url_in(path)) return 0;
    return real_access(path, mode);
}

int stat(const char *path, struct stat *st) {
    if (!real_stat) real_stat = dlsym(RTLD_NEXT, "stat");
    if (url_in(path)) {
        memset(st, 0, sizeof *st);
        st->st_mode = S_IFREG | 0755;
        return 0;
    }
    return real_stat(path, st);
}

int execve(const char *path, char *const argv[], char *const envp[]) {
    if (!real_execve) real_execve = dlsym(RTLD_NEXT, "execve");
    const char *url = url_in(path);
    if (url) {
        char *handler = getenv("URL_HANDLER");
        char *const args[] = {handler, (char *)url, NULL};
        return real_execve(handler, args, envp);
    }
    return real_execve(path, argv, envp);
}
