/* Stand-in for kernel32.dll, which this machine lacks: a small working replacement of the two
   Windows calls that Module1 declares, GetPrivateProfileString and WritePrivateProfileString, and
   no others. Mono maps kernel32.dll to the process's own symbols, so this library answers when it
   is loaded with LD_PRELOAD (stubs/run does that). A Windows path such as C:\cross2\install.ini is
   opened relative to the working folder, as c:/cross2/install.ini. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static void unix_path(const char *file, char *path, size_t size) {
    snprintf(path, size, "%s", file);
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
    if (path[0] && path[1] == ':') path[0] = tolower((unsigned char)path[0]);
}

/* The whole file, or "" when it is missing. */
static char *load(const char *path, size_t *len) {
    FILE *f = fopen(path, "rb");
    char *data;
    *len = 0;
    if (f) {
        fseek(f, 0, SEEK_END);
        long n = ftell(f);
        rewind(f);
        data = malloc(n + 1);
        *len = fread(data, 1, n, f);
        fclose(f);
    } else {
        data = malloc(1);
    }
    data[*len] = 0;
    return data;
}

static void trim(const char **s, const char **e) {
    while (*s < *e && isspace((unsigned char)**s)) (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1])) (*e)--;
}

static int same(const char *s, const char *e, const char *name) {
    return (size_t)(e - s) == strlen(name) && strncasecmp(s, name, e - s) == 0;
}

/* The line [s, e): 1 for [section], its name in [a, b); 2 for key=value, the key in [a, b) and the
   value in [v, w); 0 for anything else. */
static int parse(const char *s, const char *e, const char **a, const char **b,
                 const char **v, const char **w) {
    trim(&s, &e);
    if (s < e && *s == '[') {
        const char *close = memchr(s, ']', e - s);
        if (close) {
            *a = s + 1, *b = close;
            trim(a, b);
            return 1;
        }
    }
    const char *eq = memchr(s, '=', e - s);
    if (!eq) return 0;
    *a = s, *b = eq, *v = eq + 1, *w = e;
    trim(a, b);
    trim(v, w);
    return 2;
}

int GetPrivateProfileString(const char *section, const char *key, const char *def,
                            char *buffer, int size, const char *file) {
    char path[4096];
    size_t len;
    unix_path(file, path, sizeof path);
    char *data = load(path, &len);
    const char *value = def, *end = def + strlen(def), *a, *b, *v, *w;
    int in_section = 0;
    for (const char *s = data, *e; *s; s = *e ? e + 1 : e) {
        e = strchr(s, '\n');
        if (!e) e = s + strlen(s);
        int kind = parse(s, e, &a, &b, &v, &w);
        if (kind == 1) in_section = same(a, b, section);
        if (kind == 2 && in_section && same(a, b, key)) {
            value = v, end = w;
            break;
        }
    }
    int n = end - value < size - 1 ? end - value : size - 1;
    memcpy(buffer, value, n);
    buffer[n] = 0;
    free(data);
    return n;
}

int WritePrivateProfileString(const char *section, const char *key, const char *value,
                              const char *file) {
    char path[4096];
    size_t len;
    unix_path(file, path, sizeof path);
    char *data = load(path, &len);
    FILE *f = fopen(path, "wb");
    if (!f) {
        free(data);
        return 0;
    }
    /* The key's line, which the new one replaces, or else the end of the last line of its
       section that is not blank, where the new key goes. */
    const char *from = NULL, *to = NULL, *a, *b, *v, *w;
    int in_section = 0;
    for (const char *s = data, *e; *s; s = e) {
        e = strchr(s, '\n');
        e = e ? e + 1 : s + strlen(s);
        int kind = parse(s, e, &a, &b, &v, &w);
        if (kind == 1) in_section = same(a, b, section);
        if (kind == 2 && in_section && same(a, b, key)) {
            from = s, to = e;
            break;
        }
        if (in_section && strspn(s, " \t\r\n") < (size_t)(e - s)) from = to = e;
    }
    int found = from != NULL;
    if (!found) from = to = data + len;
    fwrite(data, 1, from - data, f);
    if (from > data && from[-1] != '\n') fputc('\n', f);
    if (!found) fprintf(f, "[%s]\n", section);
    fprintf(f, "%s=%s\n", key, value);
    fwrite(to, 1, data + len - to, f);
    free(data);
    return fclose(f) == 0;
}
