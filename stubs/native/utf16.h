/* Helpers shared by the C stand-ins for Windows DLLs (run under Mono on Linux):
 * LPWStr strings arrive as UTF-16 (2-byte units), Linux paths are UTF-8. */
#ifndef WB_UTF16_H
#define WB_UTF16_H
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

typedef uint16_t wchar16;

/* UTF-16 (null-terminated) -> newly allocated UTF-8; NULL in, NULL out. */
static inline char *u16_to_u8(const wchar16 *s)
{
    size_t n = 0, i, o = 0;
    char *r;
    if (!s) return NULL;
    while (s[n]) n++;
    r = malloc(n * 3 + 1);
    for (i = 0; i < n; i++) {
        uint32_t c = s[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < n && s[i + 1] >= 0xDC00 && s[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (s[++i] - 0xDC00);
        if (c < 0x80) r[o++] = (char)c;
        else if (c < 0x800) { r[o++] = 0xC0 | (c >> 6); r[o++] = 0x80 | (c & 0x3F); }
        else if (c < 0x10000) { r[o++] = 0xE0 | (c >> 12); r[o++] = 0x80 | ((c >> 6) & 0x3F); r[o++] = 0x80 | (c & 0x3F); }
        else { r[o++] = 0xF0 | (c >> 18); r[o++] = 0x80 | ((c >> 12) & 0x3F); r[o++] = 0x80 | ((c >> 6) & 0x3F); r[o++] = 0x80 | (c & 0x3F); }
    }
    r[o] = 0;
    return r;
}

/* Windows path -> Linux path, in place: '\' becomes '/' (the same mapping MONO_IOMAP applies). */
static inline char *win_path(char *p)
{
    char *c;
    for (c = p; c && *c; c++) if (*c == '\\') *c = '/';
    return p;
}
#endif
