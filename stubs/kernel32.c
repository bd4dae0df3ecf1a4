/* Stand-in for kernel32's GetPrivateProfileString (a Windows system DLL), so that the program reads
   its INI file on Linux: built into libkernel32.so and loaded with LD_PRELOAD, where Mono finds it.
   It copies the value of Key in [Section] of the named file, or the default, into the buffer. */
#include <ctype.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

int GetPrivateProfileString(const char *section, const char *key, const char *def,
                            char *buffer, int size, const char *file)
{
    char line[1024];
    const char *value = def ? def : "";
    int in_section = 0, length;
    FILE *f = fopen(file, "r");

    while (f && fgets(line, sizeof line, f)) {
        char *s = trim(line), *mark;
        if (*s == '[') {
            if ((mark = strchr(s, ']'))) *mark = '\0';
            in_section = strcasecmp(trim(s + 1), section) == 0;
        } else if (in_section && (mark = strchr(s, '='))) {
            *mark = '\0';
            if (strcasecmp(trim(s), key) == 0) {
                value = trim(mark + 1);
                break;
            }
        }
    }
    if (size <= 0) length = 0;
    else {
        length = strlen(value);
        if (length > size - 1) length = size - 1;
        memcpy(buffer, value, length);
        buffer[length] = '\0';
    }
    if (f) fclose(f);
    return length;
}
