/* Stand-in for kernel32's GetPrivateProfileStringW and WritePrivateProfileStringW, so that
 * modINI's Declares work unchanged under Mono. Built as libkernel32.so next to MyTasks.exe.
 * VB's ByVal String in a Declare reaches Mono's native side as a UTF-8 char buffer, the return
 * buffer too (nSize bytes), whatever the W suffix says. Paths arrive with backslashes. Sections
 * and keys match in any case; the answer counts characters, as the caller's Left() does. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static char *unix_path(const char *s)
{
    char *p = strdup(s);
    for (char *c = p; *c; c++) if (*c == '\\') *c = '/';
    return p;
}

static char *trim(char *s)
{
    while (*s == ' ' || *s == '\t') s++;
    char *e = s + strlen(s);
    while (e > s && strchr(" \t\r\n", e[-1])) *--e = 0;
    return s;
}

/* The file's lines, and where the section and the key stand in them (-1 when absent). */
typedef struct { char **line; int count, section, end, key; } ini_t;

static void ini_read(ini_t *f, const char *path, const char *app, const char *key)
{
    char buf[4096];
    FILE *fp = fopen(path, "r");
    f->line = NULL; f->count = 0; f->section = f->end = f->key = -1;
    while (fp && fgets(buf, sizeof buf, fp)) {
        f->line = realloc(f->line, sizeof(char *) * (f->count + 1));
        char *copy = strdup(buf), *t = trim(buf);
        f->line[f->count] = copy;
        if (*t == '[') {
            char *close = strchr(t, ']');
            if (close) *close = 0;
            if (f->section >= 0 && f->end < 0) f->end = f->count;
            if (f->section < 0 && strcasecmp(t + 1, app) == 0) f->section = f->count;
        } else if (f->section >= 0 && f->end < 0 && f->key < 0) {
            char *eq = strchr(t, '=');
            if (eq) { *eq = 0; if (strcasecmp(trim(t), key) == 0) f->key = f->count; }
        }
        f->count++;
    }
    if (f->section >= 0 && f->end < 0) f->end = f->count;
    if (fp) fclose(fp);
}

static void ini_free(ini_t *f)
{
    for (int i = 0; i < f->count; i++) free(f->line[i]);
    free(f->line);
}

int GetPrivateProfileStringW(const char *app, const char *key, const char *def, char *ret, int size, const char *file)
{
    char *path = unix_path(file), *value;
    ini_t f;
    ini_read(&f, path, app, key);
    value = f.key >= 0 ? trim(strchr(f.line[f.key], '=') + 1) : (char *)(def ? def : "");
    int n = 0, chars = 0;
    while (value[n] && n < size - 1) { if ((value[n] & 0xC0) != 0x80) chars++; n++; }
    memcpy(ret, value, n);
    ret[n] = 0;
    ini_free(&f); free(path);
    return chars;
}

int WritePrivateProfileStringW(const char *app, const char *key, const char *value, const char *file)
{
    char *path = unix_path(file);
    ini_t f;
    ini_read(&f, path, app, key);
    FILE *fp = fopen(path, "w");
    if (!fp) return 0;
    for (int i = 0; i < f.count; i++) {
        if (i == f.end && f.key < 0) fprintf(fp, "%s=%s\n", key, value);
        if (i == f.key) fprintf(fp, "%s=%s\n", key, value); else fputs(f.line[i], fp);
    }
    if (f.section < 0) fprintf(fp, "[%s]\n%s=%s\n", app, key, value);
    else if (f.end == f.count && f.key < 0) fprintf(fp, "%s=%s\n", key, value);
    fclose(fp);
    ini_free(&f); free(path);
    return 1;
}
