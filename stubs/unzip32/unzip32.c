/* Stand-in for the Windows library unzip32.dll (stubs/): a native library that Mono loads as
   libunzip32.so beside sszip.exe. Only UnZip, as sszip calls it:
   UnZip(hwnd, "-o \"<zip>\" \"<folder>\\\"", output, size), where a path in double quotes may
   hold spaces. The unpacking is handed to Debian's unzip, which keeps each entry's file mode.
   Returns 0 on success, non-zero on failure. */
#include <spawn.h>
#include <string.h>
#include <sys/wait.h>

extern char **environ;

/* The next argument of the command line at *p, into buf: a space outside double quotes ends it,
   the quotes are dropped and backslashes become slashes. NULL at the end of the line. */
static char *next_arg(const char **p, char *buf, size_t size)
{
    size_t n = 0;
    int quoted = 0;

    while (**p == ' ')
        (*p)++;
    if (!**p)
        return NULL;
    for (; **p && (quoted || **p != ' '); (*p)++) {
        if (**p == '"')
            quoted = !quoted;
        else if (n < size - 1)
            buf[n++] = **p == '\\' ? '/' : **p;
    }
    buf[n] = '\0';
    return buf;
}

int UnZip(int hwnd, const char *cmdline, char *output, int size)
{
    char zipname[2048] = "", dir[2048] = "", arg[2048], *argv[8];
    char *zip = NULL, *folder = NULL, *overwrite = "-n";
    int argc = 0, status;
    pid_t pid;

    while (next_arg(&cmdline, arg, sizeof arg)) {
        if (strcmp(arg, "-o") == 0)
            overwrite = "-o";
        else if (!zip)
            zip = strcpy(zipname, arg);
        else if (!folder)
            folder = strcpy(dir, arg);
    }
    if (!zip)
        return -1;
    argv[argc++] = "unzip";
    argv[argc++] = "-q";
    argv[argc++] = overwrite;
    argv[argc++] = zip;
    if (folder) {
        argv[argc++] = "-d";
        argv[argc++] = folder;
    }
    argv[argc] = NULL;
    if (posix_spawnp(&pid, "unzip", NULL, NULL, argv, environ) != 0)
        return -1;
    if (waitpid(pid, &status, 0) != pid)
        return -1;
    return WIFEXITED(status) ? WEXITSTATUS(status) : -1;
}
