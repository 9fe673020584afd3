/* Stands in for shell32.dll: FindExecutable (MainForm.OpenFileExternally), the file-association lookup.
 * For a file that exists it answers success (a value above 32) and names the desktop's opener,
 * xdg-open, in the result buffer (the caller gives 255 characters); otherwise 2, file not found.
 * A Windows path ("dir\file") is looked up with its backslashes as slashes. */
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

int FindExecutable(const char *file, const char *directory, char *result)
{
    char *path, *c;
    int found;

    if (result) result[0] = 0;
    if (!file) return 2;
    path = strdup(file);
    for (c = path; *c; c++)
        if (*c == '\\') *c = '/';
    found = access(path, F_OK) == 0;
    free(path);
    if (!found) return 2;
    if (result) strcpy(result, "/usr/bin/xdg-open");
    return 42;
}
