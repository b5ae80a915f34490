/* Stand-in for the Windows library unzip32.dll (stubs/): a native library that Mono loads as
   libunzip32.so beside sszip.exe. Only UnZip, as sszip calls it:
   UnZip(hwnd, "-o <zip> <folder>\", output, size). The unpacking is handed to Debian's unzip,
   which keeps each entry's file mode. Returns 0 on success, non-zero on failure. */
#include <spawn.h>
#include <string.h>
#include <sys/wait.h>

extern char **environ;

int UnZip(int hwnd, const char *cmdline, char *output, int size)
{
    char line[4096], *argv[8], *token, *rest;
    char *zip = NULL, *folder = NULL, *overwrite = "-n";
    int argc = 0, status;
    pid_t pid;

    strncpy(line, cmdline, sizeof line - 1);
    line[sizeof line - 1] = '\0';
    for (char *p = line; *p; p++)
        if (*p == '\\')
            *p = '/';
    for (token = strtok_r(line, " ", &rest); token; token = strtok_r(NULL, " ", &rest)) {
        if (strcmp(token, "-o") == 0)
            overwrite = "-o";
        else if (!zip)
            zip = token;
        else if (!folder)
            folder = token;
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
