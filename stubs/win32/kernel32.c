/*
 * kernel32.c - stand-in for the Windows DLL kernel32.dll, for running SWXHelper under Mono
 * on Linux. Built as libkernel32.so and placed next to SWXHelper.exe, Mono loads it for the
 * declarations `Lib "kernel32"` / `Lib "kernel32.dll"` and `<DllImport("kernel32.dll")>`.
 * For the names ending in ".dll" it needs SWXHelper.exe.config (in this folder) beside the exe:
 * Mono's /etc/mono/config otherwise sends every "kernel32.dll" call to "__Internal".
 *
 * Only the entry points that src/ declares are exported:
 *   GetPrivateProfileStringW  (mSpecificSubsAndFunctions.vb, Declare Auto, returns Integer)
 *   WritePrivateProfileStringA(mSpecificSubsAndFunctions.vb, Declare Ansi, returns Long)
 *   GetCurrentProcess         (DpiHelper.vb, mDPIHelper.vb, returns IntPtr)
 *   GetProfileStringA         (frmOneClickPrinting_vb.vb, declared only; nSize and result Long)
 *
 * Under Mono, Ansi and Auto strings arrive as UTF-8 `char *` and a StringBuilder as a writable
 * buffer of (at least) nSize bytes, so the "W" function here takes UTF-8 too.
 *
 * The INI functions read and write real files the way Windows does:
 *   - `\` in the path becomes `/`; a path that does not exist as given is looked up one
 *     component at a time without regard to case (as MONO_IOMAP=all does for managed code);
 *   - section and key names are matched without regard to case, surrounding blanks ignored;
 *     the first matching section is the one read and written;
 *   - values are trimmed of surrounding blanks, one pair of enclosing quotes is removed;
 *   - missing file/section/key gives the default (NULL = ""), trailing blanks removed;
 *   - the return value is the number of characters (UTF-16 units, as the managed string
 *     counts them) copied, without the NUL; a too small buffer gets the value cut to at most
 *     nSize-1 bytes, on a character boundary;
 *   - writing creates the file, the section (appended at the end) and the key (after the
 *     last entry of its section) as needed and keeps every other line byte for byte;
 *     a NULL value deletes the key, a NULL key deletes the whole section.
 * Listing sections or keys (NULL section or key when reading) is not used by the program and
 * not supported: it returns 0 with an empty buffer.
 */

#define _GNU_SOURCE
#include <dirent.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <unistd.h>

#define EXPORT __attribute__((visibility("default")))

/* ------------------------------------------------------------------------------------------ */
/* Case-insensitive comparison of UTF-8 text                                                   */
/* ------------------------------------------------------------------------------------------ */

/* Decodes one UTF-8 sequence at s (n bytes left); stores its length in *len. Invalid bytes
 * are taken one at a time as their own value. */
static uint32_t utf8_next(const unsigned char *s, size_t n, size_t *len)
{
    uint32_t c = s[0];
    size_t need = 0, i;
    if (c < 0x80) { *len = 1; return c; }
    if ((c & 0xE0) == 0xC0) { need = 1; c &= 0x1F; }
    else if ((c & 0xF0) == 0xE0) { need = 2; c &= 0x0F; }
    else if ((c & 0xF8) == 0xF0) { need = 3; c &= 0x07; }
    else { *len = 1; return c; }
    if (need >= n) { *len = 1; return s[0]; }
    for (i = 1; i <= need; i++) {
        if ((s[i] & 0xC0) != 0x80) { *len = 1; return s[0]; }
        c = (c << 6) | (s[i] & 0x3F);
    }
    *len = need + 1;
    return c;
}

/* Lower case for ASCII, Latin-1, Latin Extended-A, Greek and Cyrillic capitals. */
static uint32_t fold(uint32_t c)
{
    if (c >= 'A' && c <= 'Z') return c + 32;
    if (c >= 0xC0 && c <= 0xDE && c != 0xD7) return c + 32;
    if (c >= 0x100 && c <= 0x177) {
        if (c == 0x130) return 'i';
        if (c >= 0x139 && c <= 0x148) return (c & 1) ? c + 1 : c;
        return (c & 1) ? c : c + 1;
    }
    if (c == 0x178) return 0xFF;
    if (c >= 0x179 && c <= 0x17E) return (c & 1) ? c + 1 : c;
    if (c >= 0x391 && c <= 0x3AB && c != 0x3A2) return c + 32;
    if (c >= 0x400 && c <= 0x40F) return c + 80;
    if (c >= 0x410 && c <= 0x42F) return c + 32;
    return c;
}

/* 1 when the spans a (na bytes) and b (nb bytes) are equal without regard to case. */
static int span_ieq(const char *a, size_t na, const char *b, size_t nb)
{
    size_t i = 0, j = 0, la, lb;
    while (i < na && j < nb) {
        uint32_t ca = utf8_next((const unsigned char *)a + i, na - i, &la);
        uint32_t cb = utf8_next((const unsigned char *)b + j, nb - j, &lb);
        if (fold(ca) != fold(cb)) return 0;
        i += la;
        j += lb;
    }
    return i == na && j == nb;
}

/* Number of UTF-16 units the UTF-8 span takes (what the managed side counts as characters). */
static size_t utf16_units(const char *s, size_t n)
{
    size_t i = 0, units = 0, l;
    while (i < n) {
        uint32_t c = utf8_next((const unsigned char *)s + i, n - i, &l);
        units += (c >= 0x10000) ? 2 : 1;
        i += l;
    }
    return units;
}

static int is_blank(char c)
{
    return c == ' ' || c == '\t' || c == '\r' || c == '\n' || c == '\v' || c == '\f';
}

/* Trims blanks on both sides of the span *s / *n. */
static void trim_span(const char **s, size_t *n)
{
    while (*n > 0 && is_blank(**s)) { (*s)++; (*n)--; }
    while (*n > 0 && is_blank((*s)[*n - 1])) (*n)--;
}

/* ------------------------------------------------------------------------------------------ */
/* Paths                                                                                       */
/* ------------------------------------------------------------------------------------------ */

static char *join(const char *dir, const char *name, size_t nlen)
{
    size_t dl = strlen(dir);
    char *r = malloc(dl + nlen + 2);
    if (!r) return NULL;
    memcpy(r, dir, dl);
    if (dl > 0 && dir[dl - 1] != '/') r[dl++] = '/';
    memcpy(r + dl, name, nlen);
    r[dl + nlen] = '\0';
    return r;
}

/* `\` becomes `/`. When the path does not exist as given, each component that is missing is
 * looked up in its directory without regard to case; components that cannot be found stay as
 * given (so a new file keeps the name it was asked for). Returns a malloc'ed path. */
static char *resolve_path(const char *in)
{
    char *p = strdup(in), *res, *q;
    struct stat st;
    if (!p) return NULL;
    for (q = p; *q; q++)
        if (*q == '\\') *q = '/';
    if (stat(p, &st) == 0) return p;

    res = strdup(p[0] == '/' ? "/" : "");
    q = p;
    while (res && *q) {
        const char *comp;
        size_t clen;
        char *cand;
        while (*q == '/') q++;
        if (!*q) break;
        comp = q;
        while (*q && *q != '/') q++;
        clen = (size_t)(q - comp);
        cand = join(res, comp, clen);
        if (cand && stat(cand, &st) != 0) {
            DIR *d = opendir(res[0] ? res : ".");
            if (d) {
                struct dirent *e;
                while ((e = readdir(d)) != NULL) {
                    if (span_ieq(e->d_name, strlen(e->d_name), comp, clen)) {
                        free(cand);
                        cand = join(res, e->d_name, strlen(e->d_name));
                        break;
                    }
                }
                closedir(d);
            }
        }
        free(res);
        res = cand;
    }
    free(p);
    return res;
}

/* ------------------------------------------------------------------------------------------ */
/* The INI file in memory: its lines, each with its own line end                              */
/* ------------------------------------------------------------------------------------------ */

enum { L_OTHER, L_SECTION, L_KEY };

typedef struct {
    char *text;        /* the line without its end, NUL-terminated, owned */
    size_t len;
    const char *eol;   /* "\r\n", "\n", "\r" or "" (last line without end) */
    int kind;
    const char *name;  /* section or key name (trimmed span into text) */
    size_t nlen;
    const char *value; /* key value (trimmed span into text) */
    size_t vlen;
} line_t;

typedef struct {
    line_t *lines;
    size_t n, cap;
    const char *eol;   /* line end used for new lines */
} ini_t;

static void parse_line(line_t *l, int first)
{
    const char *s = l->text;
    size_t n = l->len;
    l->kind = L_OTHER;
    if (first && n >= 3 && memcmp(s, "\xEF\xBB\xBF", 3) == 0) { s += 3; n -= 3; } /* UTF-8 BOM */
    trim_span(&s, &n);
    if (n == 0) return;
    if (s[0] == '[') {
        const char *end = memchr(s, ']', n);
        const char *nm = s + 1;
        size_t nl = end ? (size_t)(end - nm) : n - 1;
        trim_span(&nm, &nl);
        l->kind = L_SECTION;
        l->name = nm;
        l->nlen = nl;
        return;
    }
    {
        const char *eq = memchr(s, '=', n);
        const char *k = s, *v;
        size_t kl, vl;
        if (!eq) return;
        kl = (size_t)(eq - s);
        v = eq + 1;
        vl = n - kl - 1;
        trim_span(&k, &kl);
        trim_span(&v, &vl);
        l->kind = L_KEY;
        l->name = k;
        l->nlen = kl;
        l->value = v;
        l->vlen = vl;
    }
}

static int add_line(ini_t *ini, size_t at, const char *text, size_t len, const char *eol)
{
    line_t *l;
    if (ini->n == ini->cap) {
        size_t nc = ini->cap ? ini->cap * 2 : 32;
        line_t *nl = realloc(ini->lines, nc * sizeof(line_t));
        if (!nl) return 0;
        ini->lines = nl;
        ini->cap = nc;
    }
    memmove(ini->lines + at + 1, ini->lines + at, (ini->n - at) * sizeof(line_t));
    l = &ini->lines[at];
    memset(l, 0, sizeof(*l));
    l->text = malloc(len + 1);
    if (!l->text) {
        memmove(ini->lines + at, ini->lines + at + 1, (ini->n - at) * sizeof(line_t));
        return 0;
    }
    memcpy(l->text, text, len);
    l->text[len] = '\0';
    l->len = len;
    l->eol = eol;
    ini->n++;
    parse_line(l, at == 0);
    return 1;
}

static void remove_lines(ini_t *ini, size_t from, size_t to)
{
    size_t i;
    if (from >= to) return;
    for (i = from; i < to; i++) free(ini->lines[i].text);
    memmove(ini->lines + from, ini->lines + to, (ini->n - to) * sizeof(line_t));
    ini->n -= to - from;
}

static void ini_free(ini_t *ini)
{
    remove_lines(ini, 0, ini->n);
    free(ini->lines);
    ini->lines = NULL;
    ini->cap = 0;
}

/* Loads the file; returns 1 if it was read, 0 if it does not exist (ini is then empty),
 * -1 if it exists but could not be read whole. */
static int ini_load(ini_t *ini, const char *path)
{
    FILE *f;
    char *data = NULL;
    size_t size = 0, cap = 0, got, pos = 0;
    int first_eol = 1;

    memset(ini, 0, sizeof(*ini));
    ini->eol = "\r\n"; /* Windows writes CRLF; an existing file keeps its own style */
    f = fopen(path, "rb");
    if (!f) return access(path, F_OK) == 0 ? -1 : 0;
    for (;;) {
        if (size == cap) {
            size_t nc = cap ? cap * 2 : 8192;
            char *nd = realloc(data, nc);
            if (!nd) { free(data); fclose(f); return -1; }
            data = nd;
            cap = nc;
        }
        got = fread(data + size, 1, cap - size, f);
        if (got == 0) break;
        size += got;
    }
    if (ferror(f)) { free(data); fclose(f); return -1; }
    fclose(f);

    while (pos < size) {
        size_t start = pos, len;
        const char *eol = "";
        while (pos < size && data[pos] != '\n' && data[pos] != '\r') pos++;
        len = pos - start;
        if (pos < size) {
            if (data[pos] == '\r' && pos + 1 < size && data[pos + 1] == '\n') { eol = "\r\n"; pos += 2; }
            else if (data[pos] == '\n') { eol = "\n"; pos++; }
            else { eol = "\r"; pos++; }
            if (first_eol) { ini->eol = eol; first_eol = 0; }
        }
        if (!add_line(ini, ini->n, data + start, len, eol)) { free(data); return -1; }
    }
    free(data);
    return 1;
}

static int ini_save(ini_t *ini, const char *path)
{
    size_t i;
    int ok = 1;
    FILE *f = fopen(path, "wb");
    if (!f) return 0;
    for (i = 0; i < ini->n; i++) {
        if (fwrite(ini->lines[i].text, 1, ini->lines[i].len, f) != ini->lines[i].len) ok = 0;
        if (fputs(ini->lines[i].eol, f) == EOF && ini->lines[i].eol[0]) ok = 0;
    }
    if (fclose(f) != 0) ok = 0;
    return ok;
}

/* Index of the first section named like s, or -1. */
static long find_section(const ini_t *ini, const char *s, size_t n)
{
    size_t i;
    for (i = 0; i < ini->n; i++)
        if (ini->lines[i].kind == L_SECTION && span_ieq(ini->lines[i].name, ini->lines[i].nlen, s, n))
            return (long)i;
    return -1;
}

/* Index after the last line of the section starting at sec (next header or end of file). */
static size_t section_end(const ini_t *ini, size_t sec)
{
    size_t i;
    for (i = sec + 1; i < ini->n; i++)
        if (ini->lines[i].kind == L_SECTION) return i;
    return ini->n;
}

/* Index of the key k in the section at sec, or -1. */
static long find_key(const ini_t *ini, size_t sec, const char *k, size_t n)
{
    size_t i, end = section_end(ini, sec);
    for (i = sec + 1; i < end; i++)
        if (ini->lines[i].kind == L_KEY && span_ieq(ini->lines[i].name, ini->lines[i].nlen, k, n))
            return (long)i;
    return -1;
}

/* Copies the span into buf (nSize bytes at most, NUL included), cut on a character boundary;
 * returns the number of characters copied. */
static int copy_out(char *buf, long nSize, const char *s, size_t n)
{
    size_t max;
    if (!buf || nSize <= 0) return 0;
    max = (size_t)nSize - 1;
    if (n > max) {
        n = max;
        while (n > 0 && (((unsigned char)s[n]) & 0xC0) == 0x80) n--; /* s[n] continues a char */
    }
    memcpy(buf, s, n);
    buf[n] = '\0';
    return (int)utf16_units(s, n);
}

/* ------------------------------------------------------------------------------------------ */
/* Entry points                                                                                */
/* ------------------------------------------------------------------------------------------ */

/* Declare Auto Function GetPrivateProfileStringW Lib "kernel32" (lpAppName As String,
 *   lpKeyName As String, lpDefault As String, lpReturnedString As StringBuilder,
 *   nSize As Integer, lpFileName As String) As Integer */
EXPORT int32_t GetPrivateProfileStringW(const char *lpAppName, const char *lpKeyName,
                                        const char *lpDefault, char *lpReturnedString,
                                        int32_t nSize, const char *lpFileName)
{
    const char *val = lpDefault ? lpDefault : "";
    size_t vlen = strlen(val);
    int32_t r;
    ini_t ini;
    char *path;

    if (!lpReturnedString || nSize <= 0) return 0;
    if (!lpAppName || !lpKeyName) { /* listing names: not used by the program */
        lpReturnedString[0] = '\0';
        return 0;
    }
    while (vlen > 0 && is_blank(val[vlen - 1])) vlen--; /* default loses trailing blanks */

    memset(&ini, 0, sizeof(ini));
    path = lpFileName ? resolve_path(lpFileName) : NULL;
    if (path && ini_load(&ini, path) > 0) {
        const char *s = lpAppName, *k = lpKeyName;
        size_t sl = strlen(s), kl = strlen(k);
        long sec, key;
        trim_span(&s, &sl);
        trim_span(&k, &kl);
        sec = find_section(&ini, s, sl);
        key = sec >= 0 ? find_key(&ini, (size_t)sec, k, kl) : -1;
        if (key >= 0) {
            const line_t *l = &ini.lines[key];
            val = l->value;
            vlen = l->vlen;
            if (vlen >= 2 && (val[0] == '"' || val[0] == '\'') && val[vlen - 1] == val[0]) {
                val++;
                vlen -= 2;
            }
        }
    }
    r = copy_out(lpReturnedString, nSize, val, vlen);
    ini_free(&ini);
    free(path);
    return r;
}

/* Declare Ansi Function WritePrivateProfileStringA Lib "kernel32.dll" (lpApplicationName As
 *   String, lpKeyName As String, lpString As String, lpFileName As String) As Long */
EXPORT int64_t WritePrivateProfileStringA(const char *lpAppName, const char *lpKeyName,
                                          const char *lpString, const char *lpFileName)
{
    ini_t ini;
    char *path;
    const char *s, *k;
    size_t sl, kl;
    long sec, key;
    int changed = 0, ok = 1;

    if (!lpFileName) return 0;
    if (!lpAppName) return (!lpKeyName && !lpString) ? 1 : 0; /* "flush the cache" */
    path = resolve_path(lpFileName);
    if (!path) return 0;
    if (ini_load(&ini, path) < 0) { ok = 0; goto done; }

    s = lpAppName;
    sl = strlen(s);
    trim_span(&s, &sl);
    sec = find_section(&ini, s, sl);

    if (!lpKeyName) {                                  /* delete the section */
        if (sec >= 0) {
            remove_lines(&ini, (size_t)sec, section_end(&ini, (size_t)sec));
            changed = 1;
        }
    } else {
        k = lpKeyName;
        kl = strlen(k);
        trim_span(&k, &kl);
        key = sec >= 0 ? find_key(&ini, (size_t)sec, k, kl) : -1;
        if (!lpString) {                               /* delete the key */
            if (key >= 0) {
                remove_lines(&ini, (size_t)key, (size_t)key + 1);
                changed = 1;
            }
        } else {
            const char *v = lpString;
            size_t vl, nl;
            char *line;
            while (is_blank(*v)) v++;                  /* leading blanks are not written */
            vl = strlen(v);
            if (key >= 0) {
                const line_t *l = &ini.lines[key];
                if (!(l->vlen == vl && memcmp(l->value, v, vl) == 0)) {
                    size_t at = (size_t)key;
                    const char *eol = l->eol;
                    nl = l->nlen + 1 + vl;
                    line = malloc(nl + 1);
                    if (!line) { ok = 0; goto done; }
                    memcpy(line, l->name, l->nlen);   /* keeps the key's spelling */
                    line[l->nlen] = '=';
                    memcpy(line + l->nlen + 1, v, vl);
                    remove_lines(&ini, at, at + 1);
                    ok = add_line(&ini, at, line, nl, eol);
                    free(line);
                    changed = 1;
                }
            } else {
                size_t at;
                if (ini.n > 0 && ini.lines[ini.n - 1].eol[0] == '\0')
                    ini.lines[ini.n - 1].eol = ini.eol; /* last line gets its end */
                if (sec < 0) {                          /* new section at the end */
                    line = malloc(sl + 3);
                    if (!line) { ok = 0; goto done; }
                    line[0] = '[';
                    memcpy(line + 1, s, sl);
                    line[sl + 1] = ']';
                    ok = add_line(&ini, ini.n, line, sl + 2, ini.eol);
                    free(line);
                    if (!ok) goto done;
                    at = ini.n;
                } else {                                /* after the section's last entry */
                    at = section_end(&ini, (size_t)sec);
                    while (at > (size_t)sec + 1) {      /* not after trailing blank lines */
                        const char *t = ini.lines[at - 1].text;
                        size_t tl = ini.lines[at - 1].len;
                        trim_span(&t, &tl);
                        if (tl != 0) break;
                        at--;
                    }
                }
                nl = kl + 1 + vl;
                line = malloc(nl + 1);
                if (!line) { ok = 0; goto done; }
                memcpy(line, k, kl);
                line[kl] = '=';
                memcpy(line + kl + 1, v, vl);
                ok = add_line(&ini, at, line, nl, ini.eol);
                free(line);
                changed = 1;
            }
        }
    }
    if (ok && changed)
        ok = ini_save(&ini, path);
done:
    ini_free(&ini);
    free(path);
    return ok ? 1 : 0;
}

/* Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (lpAppName As
 *   String, lpKeyName As String, lpDefault As String, lpReturnedString As String,
 *   nSize As Long) As Long
 * Reads win.ini, which does not exist here: gives the default. lpReturnedString is a ByVal
 * String, which Mono passes as a copy of the caller's string, so no more than its length is
 * written. */
EXPORT int64_t GetProfileStringA(const char *lpAppName, const char *lpKeyName,
                                 const char *lpDefault, char *lpReturnedString, int64_t nSize)
{
    const char *val = lpDefault ? lpDefault : "";
    size_t vlen = strlen(val), room;
    (void)lpAppName;
    (void)lpKeyName;
    if (!lpReturnedString || nSize <= 0) return 0;
    room = strlen(lpReturnedString) + 1;
    if ((uint64_t)nSize < room) room = (size_t)nSize;
    while (vlen > 0 && is_blank(val[vlen - 1])) vlen--;
    return copy_out(lpReturnedString, (long)room, val, vlen);
}

/* <DllImport("kernel32.dll")> Function GetCurrentProcess() As IntPtr
 * The pseudo-handle Windows returns for the current process. */
EXPORT void *GetCurrentProcess(void)
{
    return (void *)(intptr_t)-1;
}
