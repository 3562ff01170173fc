/*
 * Stand-in for the Windows DLL functions that the program declares (kernel32.dll and user32.dll),
 * for Mono on Linux, where those DLLs do not exist. App.config maps both DLL names to this library.
 *
 * - GetPrivateProfileString / WritePrivateProfileString: a real INI reader and writer. Strings
 *   come in as UTF-16 (CharSet.Unicode); the file itself is UTF-8. Section and key names match
 *   without regard to ASCII case.
 * - GetShortPathName: there are no short names here, so the long path is the short one. Mono
 *   passes this CharSet.Auto call as UTF-8, so lengths are in bytes.
 * - SetForegroundWindow, GetWindowLongA, SetWindowLongA: no Win32 window lies behind a Mono
 *   control, so these only answer so that the calling code runs on.
 *
 * Build: gcc -shared -fPIC -o libwinapi.so winapi.c
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

typedef uint16_t wchar16;

static char *to_utf8(const wchar16 *s)
{
    size_t n = 0, i;
    char *out, *p;
    if (!s) return NULL;
    while (s[n]) n++;
    out = p = malloc(n * 3 + 1);
    for (i = 0; i < n; i++) {
        uint32_t c = s[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < n && s[i + 1] >= 0xDC00 && s[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (s[++i] - 0xDC00);
        if (c < 0x80) {
            *p++ = (char)c;
        } else if (c < 0x800) {
            *p++ = (char)(0xC0 | c >> 6);
            *p++ = (char)(0x80 | (c & 0x3F));
        } else if (c < 0x10000) {
            *p++ = (char)(0xE0 | c >> 12);
            *p++ = (char)(0x80 | ((c >> 6) & 0x3F));
            *p++ = (char)(0x80 | (c & 0x3F));
        } else {
            *p++ = (char)(0xF0 | c >> 18);
            *p++ = (char)(0x80 | ((c >> 12) & 0x3F));
            *p++ = (char)(0x80 | ((c >> 6) & 0x3F));
            *p++ = (char)(0x80 | (c & 0x3F));
        }
    }
    *p = 0;
    return out;
}

/* Copies UTF-8 text into a UTF-16 buffer of size units, always null-terminated; returns the
 * number of units written before the null. */
static uint32_t to_utf16(const char *s, wchar16 *buf, uint32_t size)
{
    const unsigned char *p = (const unsigned char *)s;
    uint32_t n = 0;
    if (!buf || size == 0) return 0;
    while (*p) {
        uint32_t c = *p++;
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
            buf[n++] = (wchar16)(0xD800 + (c >> 10));
            buf[n++] = (wchar16)(0xDC00 + (c & 0x3FF));
        } else {
            if (n + 1 > size - 1) break;
            buf[n++] = (wchar16)c;
        }
    }
    buf[n] = 0;
    return n;
}

/* The file's lines, without their line ends. */
typedef struct {
    char **line;
    size_t count;
} lines_t;

static lines_t read_lines(const char *file)
{
    lines_t l = {NULL, 0};
    FILE *f = fopen(file, "rb");
    char *data, *p;
    long size;
    if (!f) return l;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    data = malloc(size + 1);
    size = (long)fread(data, 1, size, f);
    fclose(f);
    data[size] = 0;
    p = data;
    if ((unsigned char)p[0] == 0xEF && (unsigned char)p[1] == 0xBB && (unsigned char)p[2] == 0xBF) p += 3;
    while (*p) {
        char *end = strchr(p, '\n');
        size_t len = end ? (size_t)(end - p) : strlen(p);
        char *s = malloc(len + 1);
        memcpy(s, p, len);
        s[len] = 0;
        if (len && s[len - 1] == '\r') s[len - 1] = 0;
        l.line = realloc(l.line, (l.count + 1) * sizeof(char *));
        l.line[l.count++] = s;
        p += len + (end ? 1 : 0);
    }
    free(data);
    return l;
}

static void free_lines(lines_t *l)
{
    size_t i;
    for (i = 0; i < l->count; i++) free(l->line[i]);
    free(l->line);
}

/* s without its leading and trailing blanks, written into s itself. */
static char *trim(char *s)
{
    char *e;
    while (*s == ' ' || *s == '\t') s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t')) e--;
    *e = 0;
    return s;
}

/* 1 when line is the header of section name. */
static int is_section(const char *line, const char *name)
{
    char *copy = strdup(line), *t = trim(copy);
    size_t len = strlen(t);
    int hit = 0;
    if (len >= 2 && t[0] == '[' && t[len - 1] == ']') {
        t[len - 1] = 0;
        hit = name == NULL || strcasecmp(trim(t + 1), name) == 0;
    }
    free(copy);
    return hit;
}

/* The value when line holds key, else NULL; the caller frees it. */
static char *key_value(const char *line, const char *key)
{
    char *copy = strdup(line), *eq = strchr(copy, '='), *value = NULL;
    if (eq) {
        *eq = 0;
        if (strcasecmp(trim(copy), key) == 0) value = strdup(trim(eq + 1));
    }
    free(copy);
    return value;
}

/* Finds the section's header line and the line after its last line; 0 when it is missing. */
static int find_section(const lines_t *l, const char *app, size_t *start, size_t *end)
{
    size_t i;
    for (i = 0; i < l->count; i++) {
        if (is_section(l->line[i], app)) {
            *start = i;
            for (i++; i < l->count && !is_section(l->line[i], NULL); i++) {}
            *end = i;
            return 1;
        }
    }
    return 0;
}

uint32_t GetPrivateProfileString(const wchar16 *lpAppName, const wchar16 *lpKeyName,
                                 const wchar16 *lpDefault, wchar16 *lpReturnedString,
                                 uint32_t nSize, const wchar16 *lpFileName)
{
    char *app = to_utf8(lpAppName), *key = to_utf8(lpKeyName), *file = to_utf8(lpFileName);
    char *def = lpDefault ? to_utf8(lpDefault) : strdup("");
    char *value = NULL;
    uint32_t n;
    lines_t l = {NULL, 0};
    size_t start, end, i;
    if (app && key && file) {
        l = read_lines(file);
        if (find_section(&l, app, &start, &end))
            for (i = start + 1; i < end && !value; i++) value = key_value(l.line[i], key);
    }
    n = to_utf16(value ? value : trim(def), lpReturnedString, nSize);
    free(value);
    free_lines(&l);
    free(app);
    free(key);
    free(file);
    free(def);
    return n;
}

int WritePrivateProfileString(const wchar16 *lpAppName, const wchar16 *lpKeyName,
                              const wchar16 *lpString, const wchar16 *lpFileName)
{
    char *app = to_utf8(lpAppName), *key = to_utf8(lpKeyName), *val = to_utf8(lpString);
    char *file = to_utf8(lpFileName), *entry = NULL, *old;
    lines_t l;
    size_t start, end, i, drop_from = 0, drop_to = 0;
    long put_at = -1;
    FILE *f;
    int ok = 0;
    if (!app || !file) goto done;
    l = read_lines(file);
    if (key && val) {
        entry = malloc(strlen(key) + strlen(val) + 2);
        sprintf(entry, "%s=%s", key, val);
    }
    if (!find_section(&l, app, &start, &end)) {
        start = end = l.count;
    } else if (!key) {
        drop_from = start;
        drop_to = end;
    } else {
        for (i = start + 1; i < end; i++) {
            if ((old = key_value(l.line[i], key)) != NULL) {
                free(old);
                if (entry) put_at = (long)i;
                else drop_from = i, drop_to = i + 1;
                break;
            }
        }
        if (i == end && entry) {
            /* A new key goes after the section's last non-blank line. */
            while (end > start + 1 && l.line[end - 1][strspn(l.line[end - 1], " \t")] == 0) end--;
        }
    }
    f = fopen(file, "wb");
    if (f) {
        for (i = 0; i <= l.count; i++) {
            if (entry && put_at < 0 && i == end) {
                if (start == l.count) fprintf(f, "[%s]\n", app);
                fprintf(f, "%s\n", entry);
            }
            if (i == l.count) break;
            if (i >= drop_from && i < drop_to) continue;
            fprintf(f, "%s\n", (long)i == put_at ? entry : l.line[i]);
        }
        ok = fclose(f) == 0;
    }
    free_lines(&l);
done:
    free(entry);
    free(app);
    free(key);
    free(val);
    free(file);
    return ok;
}

uint32_t GetShortPathName(const char *lpszLongPath, char *lpszShortPath, uint32_t cchBuffer)
{
    size_t len = lpszLongPath ? strlen(lpszLongPath) : 0;
    if (!lpszLongPath) return 0;
    if (!lpszShortPath || len + 1 > cchBuffer) return (uint32_t)(len + 1);
    memcpy(lpszShortPath, lpszLongPath, len + 1);
    return (uint32_t)len;
}

int SetForegroundWindow(void *hWnd)
{
    return hWnd != NULL;
}

int32_t GetWindowLongA(void *hwnd, int32_t nIndex)
{
    return 0;
}

int32_t SetWindowLongA(void *hwnd, int32_t nIndex, int32_t dwNewLong)
{
    return 0;
}
