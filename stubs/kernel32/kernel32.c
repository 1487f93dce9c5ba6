/* Stand-in for the Windows API function GetPrivateProfileStringW (kernel32), for the program's
 * INIManager on other systems. Strings are UTF-16 (2-byte units); the INI file is UTF-8/ASCII
 * text. Build: gcc -shared -fPIC -O2 -o libkernel32.so kernel32.c */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <uchar.h>

/* UTF-16 to a new UTF-8 string (caller frees). */
static char *to_utf8(const char16_t *s)
{
    size_t n = 0, o = 0;
    while (s[n]) n++;
    char *out = malloc(n * 3 + 1);
    for (size_t i = 0; i < n; i++) {
        unsigned long c = s[i];
        if (c >= 0xD800 && c < 0xDC00 && s[i + 1] >= 0xDC00 && s[i + 1] < 0xE000) {
            c = 0x10000 + ((c - 0xD800) << 10) + (s[i + 1] - 0xDC00);
            i++;
        }
        if (c < 0x80) {
            out[o++] = (char)c;
        } else if (c < 0x800) {
            out[o++] = (char)(0xC0 | (c >> 6));
            out[o++] = (char)(0x80 | (c & 0x3F));
        } else if (c < 0x10000) {
            out[o++] = (char)(0xE0 | (c >> 12));
            out[o++] = (char)(0x80 | ((c >> 6) & 0x3F));
            out[o++] = (char)(0x80 | (c & 0x3F));
        } else {
            out[o++] = (char)(0xF0 | (c >> 18));
            out[o++] = (char)(0x80 | ((c >> 12) & 0x3F));
            out[o++] = (char)(0x80 | ((c >> 6) & 0x3F));
            out[o++] = (char)(0x80 | (c & 0x3F));
        }
    }
    out[o] = 0;
    return out;
}

/* Copies UTF-8 text into ret as UTF-16, at most size-1 units, null-terminated; returns the count. */
static int copy_utf8(const char *s, char16_t *ret, int size)
{
    const unsigned char *p = (const unsigned char *)s;
    int n = 0;
    if (size <= 0) return 0;
    while (*p && n < size - 1) {
        unsigned long c = *p++;
        if (c >= 0xF0 && p[0] && p[1] && p[2]) {
            c = ((c & 0x07) << 18) | ((p[0] & 0x3F) << 12) | ((p[1] & 0x3F) << 6) | (p[2] & 0x3F);
            p += 3;
        } else if (c >= 0xE0 && p[0] && p[1]) {
            c = ((c & 0x0F) << 12) | ((p[0] & 0x3F) << 6) | (p[1] & 0x3F);
            p += 2;
        } else if (c >= 0xC0 && p[0]) {
            c = ((c & 0x1F) << 6) | (p[0] & 0x3F);
            p += 1;
        }
        if (c >= 0x10000) {
            if (n + 2 > size - 1) break;
            c -= 0x10000;
            ret[n++] = (char16_t)(0xD800 + (c >> 10));
            ret[n++] = (char16_t)(0xDC00 + (c & 0x3FF));
        } else {
            ret[n++] = (char16_t)c;
        }
    }
    ret[n] = 0;
    return n;
}

/* Trims white space at both ends, in place. */
static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) end--;
    *end = 0;
    return s;
}

/* The value of key in [section], or NULL. The result is malloc'ed. */
static char *find_value(const char *file, const char *section, const char *key)
{
    FILE *f = fopen(file, "r");
    char *line = NULL, *found = NULL;
    size_t cap = 0;
    int in_section = 0, first = 1;
    if (!f) return NULL;
    while (!found && getline(&line, &cap, f) != -1) {
        char *s = line;
        if (first && strncmp(s, "\xEF\xBB\xBF", 3) == 0) s += 3;
        first = 0;
        s = trim(s);
        if (*s == '[') {
            char *close = strchr(s, ']');
            if (close) *close = 0;
            in_section = strcasecmp(trim(s + 1), section) == 0;
        } else if (in_section && *s != ';') {
            char *eq = strchr(s, '=');
            if (eq) {
                *eq = 0;
                if (strcasecmp(trim(s), key) == 0) found = strdup(trim(eq + 1));
            }
        }
    }
    free(line);
    fclose(f);
    return found;
}

int GetPrivateProfileStringW(const char16_t *app, const char16_t *key, const char16_t *def,
                             char16_t *ret, int size, const char16_t *file)
{
    static const char16_t empty[] = {0};
    char *value = NULL;
    int n;
    if (app && key && file) {
        char *app8 = to_utf8(app), *key8 = to_utf8(key), *file8 = to_utf8(file);
        value = find_value(file8, trim(app8), trim(key8));
        free(app8);
        free(key8);
        free(file8);
    }
    if (value) {
        n = copy_utf8(value, ret, size);
        free(value);
        return n;
    }
    if (!def) def = empty;
    if (size <= 0) return 0;
    for (n = 0; def[n] && n < size - 1; n++) ret[n] = def[n];
    ret[n] = 0;
    return n;
}
