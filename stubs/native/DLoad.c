/* Stands in for DLoad.dll, the vendor library that writes a firmware image into the tool over a serial
   port. A folder named COM<n> in the working folder is the tool waiting in download mode on port n.
   RunAlice(port, file) copies the image into that folder and returns 0 (DLoadErrorCode.Success), or
   1 (PortOpenFailed) when there is no such folder, 2 (ImageOpenFailed) when the image cannot be read,
   3 (WriteFailed) when the copy cannot be written. SetLogFile(path) names the log that gets one line per
   RunAlice call. Paths read backslashes as separators, as Windows does. */
#include <stdio.h>
#include <string.h>
#include <sys/stat.h>

static char logFile[4096];

static void unixPath(char *dest, const char *path)
{
    snprintf(dest, 4096, "%s", path);
    for (char *c = dest; *c; c++)
        if (*c == '\\') *c = '/';
}

int SetLogFile(const char *path)
{
    unixPath(logFile, path);
    return 0;
}

static int copyImage(int port, const char *image)
{
    char folder[32], target[4200], buffer[4096];
    struct stat st;
    snprintf(folder, sizeof folder, "COM%d", port);
    if (stat(folder, &st) != 0 || !S_ISDIR(st.st_mode)) return 1;
    FILE *in = fopen(image, "rb");
    if (!in) return 2;
    const char *name = strrchr(image, '/');
    snprintf(target, sizeof target, "%s/%s", folder, name ? name + 1 : image);
    FILE *out = fopen(target, "wb");
    int result = out ? 0 : 3;
    size_t n;
    while (out && (n = fread(buffer, 1, sizeof buffer, in)) > 0)
        if (fwrite(buffer, 1, n, out) != n) result = 3;
    if (ferror(in)) result = 2;
    fclose(in);
    if (out && fclose(out) != 0) result = 3;
    return result;
}

int RunAlice(int port, const char *file)
{
    char image[4096];
    unixPath(image, file);
    int result = copyImage(port, image);
    FILE *log = logFile[0] ? fopen(logFile, "a") : NULL;
    if (log) {
        fprintf(log, "RunAlice COM%d %s: %d\n", port, image, result);
        fclose(log);
    }
    return result;
}
