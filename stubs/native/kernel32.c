/* Stand-in for the Windows DLL kernel32.dll, for running under Mono on Linux.
 * Holds only what the project calls: GetPrivateProfileStringW and WritePrivateProfileStringW
 * (UsrRegister clsApplicationSetting, Declare Unicode ... Lib "kernel32"), with Windows INI rules:
 * section and key names match case-insensitively; a missing file, section or key gives the default;
 * a NULL section lists all section names, a NULL key all key names of the section (each ended by a
 * null, the list by one more); writing creates the file, section and key or replaces the value; a
 * NULL value deletes the key, a NULL key the whole section. Paths arrive Windows-style: '\' -> '/'.
 * Strings: a VB Declare passes each ByVal String as VBByRefStr, which Mono marshals as a UTF-8
 * char* whatever the charset (and copies the buffer back as UTF-8 of the string's length), so these
 * "W" calls take UTF-8; counts returned are in UTF-16 units, as the callers use them on the string.
 * (For a Nothing argument Mono's copy-back throws NullReferenceException after the call has run.)
 * Files are read and written as UTF-8; new lines take the file's line end (CRLF for a new file). */
#include <stdio.h>
#include <strings.h>
#include <ctype.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include "utf16.h"

typedef struct { char **l; int n, cap; int crlf; } lines_t;

static void add_line(lines_t *t, int at, char *s)
{
    if (t->n == t->cap) { t->cap = t->cap ? t->cap * 2 : 16; t->l = realloc(t->l, t->cap * sizeof(char *)); }
    memmove(t->l + at + 1, t->l + at, (t->n - at) * sizeof(char *));
    t->l[at] = s;
    t->n++;
}

static void del_lines(lines_t *t, int from, int to)
{
    int i;
    for (i = from; i < to; i++) free(t->l[i]);
    memmove(t->l + from, t->l + to, (t->n - to) * sizeof(char *));
    t->n -= to - from;
}

/* Reads the file into lines; returns 0 when it cannot be opened. */
static int load(const char *path, lines_t *t)
{
    FILE *f = fopen(path, "rb");
    char *data, *p, *e;
    long len;
    memset(t, 0, sizeof *t);
    t->crlf = 1;
    if (!f) return 0;
    fseek(f, 0, SEEK_END); len = ftell(f); fseek(f, 0, SEEK_SET);
    data = malloc(len + 1);
    len = (long)fread(data, 1, len, f);
    fclose(f);
    data[len] = 0;
    p = data;
    if (len >= 3 && !memcmp(p, "\xEF\xBB\xBF", 3)) p += 3;
    t->crlf = len == 0 || strstr(p, "\r\n") != NULL;
    while (*p) {
        e = strchr(p, '\n');
        if (!e) e = p + strlen(p);
        add_line(t, t->n, strndup(p, (e > p && e[-1] == '\r') ? e - p - 1 : e - p));
        p = *e ? e + 1 : e;
    }
    free(data);
    return 1;
}

static void free_lines(lines_t *t)
{
    del_lines(t, 0, t->n);
    free(t->l);
}

/* Trimmed copy of [s, e). */
static char *trim_dup(const char *s, const char *e)
{
    while (s < e && isspace((unsigned char)*s)) s++;
    while (e > s && isspace((unsigned char)e[-1])) e--;
    return strndup(s, e - s);
}

/* Section name of a "[name]" line, else NULL. */
static char *section_of(const char *line)
{
    const char *s = line, *e;
    while (isspace((unsigned char)*s)) s++;
    if (*s != '[' || !(e = strchr(s, ']'))) return NULL;
    return trim_dup(s + 1, e);
}

/* Key name of a "key=value" line (not a comment), else NULL; *val gets the value start. */
static char *key_of(const char *line, const char **val)
{
    const char *s = line, *eq = strchr(line, '=');
    while (isspace((unsigned char)*s)) s++;
    if (!eq || *s == ';' || *s == '[') return NULL;
    if (val) *val = eq + 1;
    return trim_dup(s, eq);
}

/* Index of the section header, or -1; *end gets the index where the section ends. */
static int find_section(lines_t *t, const char *name, int *end)
{
    int i, start = -1;
    for (i = 0; i < t->n; i++) {
        char *s = section_of(t->l[i]);
        if (s) {
            if (start >= 0) { free(s); break; }
            if (!strcasecmp(s, name)) start = i;
            free(s);
        }
    }
    *end = i;
    return start;
}

/* Index of the key line inside [from, to), or -1. */
static int find_key(lines_t *t, int from, int to, const char *key, const char **val)
{
    int i;
    for (i = from; i < to; i++) {
        char *k = key_of(t->l[i], val);
        int hit = k && !strcasecmp(k, key);
        free(k);
        if (hit) return i;
    }
    return -1;
}

/* UTF-16 units in n bytes of UTF-8. */
static uint32_t units(const char *s, size_t n)
{
    uint32_t u = 0;
    size_t i;
    for (i = 0; i < n; i++) {
        unsigned char c = (unsigned char)s[i];
        if ((c & 0xC0) != 0x80) u += c >= 0xF0 ? 2 : 1;
    }
    return u;
}

/* Longest length <= max that does not split a UTF-8 sequence. */
static size_t cut_at(const char *s, size_t len, size_t max)
{
    if (len <= max) return len;
    while (max > 0 && ((unsigned char)s[max] & 0xC0) == 0x80) max--;
    return max;
}

uint32_t GetPrivateProfileStringW(const char *app, const char *key, const char *def,
                                  char *buf, uint32_t size, const char *file)
{
    char *path = file ? win_path(strdup(file)) : NULL, *out = NULL;
    size_t olen = 0, n;
    int list = !app || !key, i, s = -1, e = 0, have;
    lines_t t;

    if (!buf || !size) { free(path); return 0; }
    have = path && load(path, &t);
    if (have && app) s = find_section(&t, app, &e);
    if (list) {
        /* names, each ended by a null */
        out = malloc(1);
        for (i = (app ? s + 1 : 0); have && (app ? s >= 0 && i < e : i < t.n); i++) {
            char *nm = app ? key_of(t.l[i], NULL) : section_of(t.l[i]);
            if (!nm) continue;
            out = realloc(out, olen + strlen(nm) + 1);
            memcpy(out + olen, nm, strlen(nm) + 1);
            olen += strlen(nm) + 1;
            free(nm);
        }
        /* a list that does not fit is cut and ends with two nulls */
        n = olen + 1 <= size ? olen : cut_at(out, olen, size >= 2 ? size - 2 : 0);
        memcpy(buf, out, n);
        buf[n] = 0;
        if (n < olen && size >= 2) buf[n + 1] = 0;
    } else {
        const char *v;
        int at = (have && s >= 0) ? find_key(&t, s + 1, e, key, &v) : -1;
        if (at >= 0) {
            out = trim_dup(v, v + strlen(v));
            olen = strlen(out);
            if (olen >= 2 && (out[0] == '"' || out[0] == '\'') && out[olen - 1] == out[0]) {
                memmove(out, out + 1, olen - 2);
                olen -= 2;
            }
        } else {
            out = strdup(def ? def : "");
            olen = strlen(out);
            while (olen && out[olen - 1] == ' ') olen--;
        }
        n = cut_at(out, olen, size - 1); /* a value that does not fit is cut */
        memcpy(buf, out, n);
        buf[n] = 0;
    }
    if (have) free_lines(&t);
    n = units(out, n);
    free(out); free(path);
    return (uint32_t)n;
}

int WritePrivateProfileStringW(const char *sec, const char *k, const char *v, const char *file)
{
    char *path = file ? win_path(strdup(file)) : NULL;
    int s, e, at, i, ok = 0;
    lines_t t;
    FILE *f;

    if (!path || !sec) goto done;
    load(path, &t);
    s = find_section(&t, sec, &e);
    if (!k) {
        if (s >= 0) del_lines(&t, s, e);
    } else {
        at = s >= 0 ? find_key(&t, s + 1, e, k, NULL) : -1;
        if (!v) {
            if (at >= 0) del_lines(&t, at, at + 1);
        } else {
            char *name = at >= 0 ? key_of(t.l[at], NULL) : strdup(k); /* a key keeps its spelling */
            char *line = malloc(strlen(name) + strlen(v) + 2);
            sprintf(line, "%s=%s", name, v);
            free(name);
            if (at >= 0) { free(t.l[at]); t.l[at] = line; }
            else if (s >= 0) {
                while (e > s + 1 && !*t.l[e - 1]) e--; /* after the section's last non-blank line */
                add_line(&t, e, line);
            } else {
                char *hdr = malloc(strlen(sec) + 3);
                sprintf(hdr, "[%s]", sec);
                add_line(&t, t.n, hdr);
                add_line(&t, t.n, line);
            }
        }
    }
    f = fopen(path, "wb");
    if (f) {
        for (i = 0; i < t.n; i++) fprintf(f, "%s%s", t.l[i], t.crlf ? "\r\n" : "\n");
        ok = fclose(f) == 0;
    }
    free_lines(&t);
done:
    free(path);
    return ok;
}
