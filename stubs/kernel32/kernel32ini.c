/*
 * A stand-in for the two INI-file calls of Windows' kernel32 that modXml.vb declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA). Windows DLLs can't be had under Mono:
 * BrataLio.exe.config maps "kernel32" to this library (Mono's dllmap). It reads and writes plain
 * INI files: "[section]" lines, "key=value" lines, section and key names compared without case.
 * Only what the program calls: one key read, one key written or added (no section or key
 * enumeration, no deleting).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* A Windows path's backslashes are folder separators: a copy with '/' in their place. */
static char *unix_path(const char *path)
{
    char *p = strdup(path), *c;
    for (c = p; *c; c++) if (*c == '\\') *c = '/';
    return p;
}

static char *read_all(const char *winpath, long *len)
{
    char *path = unix_path(winpath);
    FILE *f = fopen(path, "rb");
    char *buf;
    free(path);
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    if (fread(buf, 1, *len, f) != (size_t)*len) *len = 0;
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* Finds key in section; on success vs and ve bound the value in buf and returns 1. *secend is
   where a new key of the section goes (end of its last line), -1 when the section is missing. */
static int find_key(char *buf, const char *sect, const char *key, char **vs, char **ve, long *secend)
{
    char *p = buf, line[4096];
    int in = 0;
    *secend = -1;
    while (*p) {
        char *nl = strchr(p, '\n'), *s, *eq;
        long n = nl ? nl - p : (long)strlen(p);
        if (n >= (long)sizeof line) n = sizeof line - 1;
        memcpy(line, p, n);
        line[n] = 0;
        s = trim(line);
        if (*s == '[') {
            char *c = strchr(s, ']');
            if (c) *c = 0;
            in = strcasecmp(trim(s + 1), sect) == 0;
            if (in) *secend = (nl ? nl + 1 : p + strlen(p)) - buf;
        } else if (in) {
            if (*s) *secend = (nl ? nl + 1 : p + strlen(p)) - buf;
            eq = strchr(s, '=');
            if (eq) {
                *eq = 0;
                if (strcasecmp(trim(s), key) == 0) {
                    char *v = strchr(p, '=') + 1, *e = nl ? nl : p + strlen(p);
                    while (v < e && isspace((unsigned char)*v)) v++;
                    while (e > v && isspace((unsigned char)e[-1])) e--;
                    *vs = v;
                    *ve = e;
                    return 1;
                }
            }
        }
        if (!nl) break;
        p = nl + 1;
    }
    return 0;
}

int GetPrivateProfileStringA(const char *sect, const char *key, const char *def, char *out, int size, const char *path)
{
    long len = 0, secend;
    char *buf = path ? read_all(path, &len) : NULL, *vs, *ve;
    const char *val = def ? def : "";
    long n;
    if (size <= 0) { free(buf); return 0; }
    if (buf && sect && key && find_key(buf, sect, key, &vs, &ve, &secend)) {
        n = ve - vs;
        if (n > size - 1) n = size - 1;
        memcpy(out, vs, n);
    } else {
        n = strlen(val);
        if (n > size - 1) n = size - 1;
        memcpy(out, val, n);
    }
    out[n] = 0;
    free(buf);
    return (int)n;
}

int WritePrivateProfileStringA(const char *sect, const char *key, const char *val, const char *path)
{
    long len = 0, secend;
    char *buf, *vs, *ve;
    FILE *f;
    if (!sect || !key || !path) return 0;
    buf = read_all(path, &len);
    if (!buf) { buf = calloc(1, 1); len = 0; }
    {
        char *upath = unix_path(path);
        f = fopen(upath, "wb");
        free(upath);
    }
    if (!f) { free(buf); return 0; }
    if (find_key(buf, sect, key, &vs, &ve, &secend)) {
        fwrite(buf, 1, vs - buf, f);
        fputs(val ? val : "", f);
        fputs(ve, f);
    } else if (secend >= 0) {
        fwrite(buf, 1, secend, f);
        if (secend > 0 && buf[secend - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, val ? val : "");
        fputs(buf + secend, f);
    } else {
        fputs(buf, f);
        if (len > 0 && buf[len - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", sect, key, val ? val : "");
    }
    fclose(f);
    free(buf);
    return 1;
}
