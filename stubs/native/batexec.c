/* Stands in for Windows starting a file that is not a program: cmd.exe for a batch file, the document
   viewer for a text document. Preloaded (LD_PRELOAD), it lets a program start a *.bat by handing it to
   /bin/sh, and a *.txt by handing it to xdg-open found through PATH (Mono's own hand-over to xdg-open
   fails): access(X_OK) on either is answered as for reading, and execve of either runs /bin/sh. Every
   other call goes through untouched. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

static int ends_with(const char *path, const char *suffix)
{
    size_t n = path ? strlen(path) : 0;
    return n > 4 && strcasecmp(path + n - 4, suffix) == 0;
}

int access(const char *path, int mode)
{
    int (*real)(const char *, int) = dlsym(RTLD_NEXT, "access");
    int handed = ends_with(path, ".bat") || ends_with(path, ".txt");
    return real(path, handed && (mode & X_OK) ? (mode & ~X_OK) | R_OK : mode);
}

int execve(const char *path, char *const argv[], char *const envp[])
{
    int (*real)(const char *, char *const[], char *const[]) = dlsym(RTLD_NEXT, "execve");
    char *const bat[] = { "/bin/sh", (char *)path, NULL };
    char *const txt[] = { "/bin/sh", "-c", "exec xdg-open \"$0\"", (char *)path, NULL };
    if (ends_with(path, ".bat"))
        return real("/bin/sh", bat, envp);
    if (ends_with(path, ".txt"))
        return real("/bin/sh", txt, envp);
    return real(path, argv, envp);
}
