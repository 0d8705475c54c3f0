/* Stand-in for the three INI-file functions of Windows' kernel32 that comModule declares
 * (GetPrivateProfileString, GetPrivateProfileInt, WritePrivateProfileString). Built as
 * libkernel32.so beside Bridaza.exe, where Mono looks for "kernel32". Sections and keys match
 * without regard to case; values are trimmed of surrounding blanks; a backslash in the file
 * path is a directory separator, as on Windows. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static FILE *open_ini(const char *path, const char *mode)
{
    char name[4096];
    size_t i;

    for (i = 0; path[i] && i < sizeof name - 1; i++)
        name[i] = path[i] == '\\' ? '/' : path[i];
    name[i] = '\0';
    return fopen(name, mode);
}

/* Reads the whole file; returns NULL (and *len 0) when it cannot be read. */
static char *read_file(const char *path, size_t *len)
{
    FILE *f = path ? open_ini(path, "rb") : NULL;
    char *data;
    long size;

    *len = 0;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    data = malloc(size + 1);
    if (data && fread(data, 1, size, f) == (size_t)size) {
        data[size] = '\0';
        *len = size;
    } else {
        free(data);
        data = NULL;
    }
    fclose(f);
    return data;
}

static const char *skip_blanks(const char *p, const char *end)
{
    while (p < end && (*p == ' ' || *p == '\t'))
        p++;
    return p;
}

/* Finds the key in its section. On success gives the start and end of the value text; returns 0
 * when missing. *sect_end is the end of the section (or of the file), or NULL when the section
 * is missing. */
static int find_key(const char *data, size_t len, const char *section, const char *key,
                    const char **val, const char **val_end, const char **sect_end)
{
    const char *p = data, *end = data + len;
    int in_section = 0;

    *sect_end = NULL;
    while (p < end) {
        const char *eol = memchr(p, '\n', end - p);
        const char *next = eol ? eol + 1 : end;
        const char *s = skip_blanks(p, next), *e = eol ? eol : end;

        while (e > s && (e[-1] == '\r' || e[-1] == ' ' || e[-1] == '\t'))
            e--;
        if (s < e && *s == '[') {
            const char *close = memchr(s, ']', e - s);
            if (in_section)
                return 0;
            in_section = close && (size_t)(close - s - 1) == strlen(section) &&
                         strncasecmp(s + 1, section, close - s - 1) == 0;
            if (in_section)
                *sect_end = end;
        } else if (in_section && s < e && *s != ';') {
            const char *eq = memchr(s, '=', e - s);
            const char *k = eq;
            while (k && k > s && (k[-1] == ' ' || k[-1] == '\t'))
                k--;
            if (eq && (size_t)(k - s) == strlen(key) && strncasecmp(s, key, k - s) == 0) {
                *val = skip_blanks(eq + 1, e);
                *val_end = e;
                return 1;
            }
        }
        if (in_section && s < e)
            *sect_end = next;
        p = next;
    }
    return 0;
}

/* Copies the key's value (cut to size - 1 characters, NUL-ended) into buf; returns its length,
 * or -1 when the file, the section or the key is missing. */
static int read_value(const char *section, const char *key, char *buf, unsigned int size, const char *path)
{
    size_t len, n;
    const char *val, *val_end, *sect_end;
    char *data = read_file(path, &len);
    int found = data && section && key && find_key(data, len, section, key, &val, &val_end, &sect_end);

    if (found) {
        n = val_end - val;
        if (n > size - 1)
            n = size - 1;
        memcpy(buf, val, n);
        buf[n] = '\0';
    }
    free(data);
    return found ? (int)n : -1;
}

unsigned int GetPrivateProfileString(const char *section, const char *key, const char *def,
                                     char *buf, unsigned int size, const char *path)
{
    int n;

    if (!buf || size == 0)
        return 0;
    n = read_value(section, key, buf, size, path);
    if (n < 0) {
        strncpy(buf, def ? def : "", size - 1);
        buf[size - 1] = '\0';
        n = (int)strlen(buf);
    }
    return (unsigned int)n;
}

unsigned int GetPrivateProfileInt(const char *section, const char *key, int def, const char *path)
{
    char buf[64];

    if (read_value(section, key, buf, sizeof buf, path) < 0)
        return (unsigned int)def;
    return (unsigned int)strtol(buf, NULL, 10);
}

int WritePrivateProfileString(const char *section, const char *key, const char *value, const char *path)
{
    size_t len;
    const char *val, *val_end, *sect_end;
    char *data = read_file(path, &len);
    FILE *f;

    if (!section || !key || !value || !path) {
        free(data);
        return 0;
    }
    if (!data) {
        data = calloc(1, 1);
        len = 0;
    }
    f = open_ini(path, "wb");
    if (!f) {
        free(data);
        return 0;
    }
    if (find_key(data, len, section, key, &val, &val_end, &sect_end)) {
        /* Replace the value, keeping the key as written and the line's own ending. */
        fwrite(data, 1, val - data, f);
        fputs(value, f);
        fwrite(val_end, 1, data + len - val_end, f);
    } else if (sect_end) {
        /* Add the key at the end of its section. */
        fwrite(data, 1, sect_end - data, f);
        if (sect_end > data && sect_end[-1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        fwrite(sect_end, 1, data + len - sect_end, f);
    } else {
        /* Add the section at the end of the file. */
        fwrite(data, 1, len, f);
        if (len > 0 && data[len - 1] != '\n')
            fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    }
    fclose(f);
    free(data);
    return 1;
}
