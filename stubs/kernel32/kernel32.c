/*
 * Stand-in for the Windows kernel32 INI functions: GetPrivateProfileStringW and
 * WritePrivateProfileStringW as INIAccess.vb declares them, with the Windows behaviour the program
 * relies on. The INI files are kept in code page 1250, as frmOptions reads Translate.ini. Section
 * and key names are compared without regard to ASCII letter case; a backslash in the file name is
 * a path separator.
 *
 * What Mono 6.8 hands over: VB's Declare passes each ByVal String as a VBByRefStr, and Mono
 * marshals that as a UTF-8 char* whatever the Unicode charset says. After the call it copies every
 * string argument back, decoding as many bytes of the buffer as the string had characters. So the
 * strings here are UTF-8, nSize counts bytes of lpReturnedString, and the return value counts
 * UTF-16 characters (the caller cuts the copied-back string with it).
 */
#include <iconv.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* Code page 1250 byte -> Unicode ('?' for the few undefined bytes), built once by iconv. */
static uint16_t cp1250[256];
static int cp1250Ready;

static void initCp1250(void)
{
    if (cp1250Ready) return;
    iconv_t cd = iconv_open("UTF-16LE", "CP1250");
    for (int i = 0; i < 256; i++) {
        char in = (char)i;
        unsigned char out[4];
        char *pin = &in, *pout = (char *)out;
        size_t inLeft = 1, outLeft = sizeof out;
        cp1250[i] = '?';
        if (cd != (iconv_t)-1 && iconv(cd, &pin, &inLeft, &pout, &outLeft) != (size_t)-1 && outLeft == 2)
            cp1250[i] = (uint16_t)(out[0] | out[1] << 8);
    }
    if (cd != (iconv_t)-1) iconv_close(cd);
    cp1250Ready = 1;
}

/* Length of the UTF-8 sequence that starts with byte c. */
static int seqLen(unsigned char c)
{
    return c < 0xC0 ? 1 : c < 0xE0 ? 2 : c < 0xF0 ? 3 : 4;
}

/* Decodes one character at *s and moves past it. */
static uint32_t nextChar(const char **s)
{
    const unsigned char *p = (const unsigned char *)*s;
    int n = seqLen(*p);
    uint32_t c = n == 1 ? *p : n == 2 ? *p & 0x1F : n == 3 ? *p & 0x0F : *p & 0x07;
    for (int i = 1; i < n; i++) {
        if ((p[i] & 0xC0) != 0x80) { *s += i; return '?'; }
        c = c << 6 | (p[i] & 0x3F);
    }
    *s += n;
    return c;
}

/* UTF-8 -> code page 1250, malloc'd; a character the code page lacks gives '?'. */
static char *toAnsi(const char *s)
{
    char *r = malloc(strlen(s) + 1), *p = r;
    initCp1250();
    while (*s) {
        uint32_t c = nextChar(&s);
        int b = '?';
        for (int j = 0; j < 256; j++)
            if (cp1250[j] == c) { b = j; break; }
        *p++ = (char)b;
    }
    *p = 0;
    return r;
}

/* The file name with \ turned into /, malloc'd. */
static char *toPath(const char *s)
{
    char *r = strdup(s);
    for (char *p = r; *p; p++)
        if (*p == '\\') *p = '/';
    return r;
}

/* Mono decodes the first <characters> bytes of each string argument after the call, and throws
   when they end inside a UTF-8 sequence. The arguments are not read after the call, so a
   character cut that way is blanked. */
static void fitCopyBack(char *s)
{
    if (!s) return;
    size_t units = 0, i = 0;
    for (const char *p = s; *p;) units += nextChar(&p) >= 0x10000 ? 2 : 1;
    while (i < units) {
        size_t n = (size_t)seqLen((unsigned char)s[i]);
        if (i + n > units) { memset(s + i, ' ', units - i); break; }
        i += n;
    }
}

/* The whole file, NUL-terminated; NULL when it can't be read. */
static char *readFile(const char *path, size_t *size)
{
    FILE *f = fopen(path, "rb");
    if (!f) return NULL;
    char *data = NULL;
    size_t n = 0, cap = 0, got;
    do {
        if (n + 4096 + 1 > cap) data = realloc(data, cap = (n + 4096 + 1) * 2);
        got = fread(data + n, 1, 4096, f);
        n += got;
    } while (got > 0);
    fclose(f);
    data[n] = 0;
    *size = n;
    return data;
}

/* One line of the file, split up. */
typedef struct {
    const char *start, *end, *next;   /* text without the line break; start of the next line */
    int isSection, isKey;
    const char *name, *nameEnd;       /* section or key name, trimmed */
    const char *value, *valueEnd;     /* key value, trimmed; NULL when the line has no '=' */
} Line;

static int isBlank(char c) { return c == ' ' || c == '\t'; }

static const char *parseLine(const char *p, Line *l)
{
    memset(l, 0, sizeof *l);
    l->start = p;
    while (*p && *p != '\n' && *p != '\r') p++;
    l->end = p;
    if (*p == '\r') p++;
    if (*p == '\n') p++;
    l->next = p;

    const char *s = l->start, *e = l->end;
    while (s < e && isBlank(*s)) s++;
    while (e > s && isBlank(e[-1])) e--;
    if (s == e || *s == ';') return l->next;
    if (*s == '[') {
        const char *close = memchr(s, ']', (size_t)(e - s));
        l->isSection = 1;
        l->name = s + 1;
        l->nameEnd = close ? close : e;
    } else {
        const char *eq = memchr(s, '=', (size_t)(e - s));
        l->isKey = 1;
        l->name = s;
        l->nameEnd = eq ? eq : e;
        if (eq) {
            l->value = eq + 1;
            l->valueEnd = e;
            while (l->value < l->valueEnd && isBlank(*l->value)) l->value++;
        }
    }
    while (l->name < l->nameEnd && isBlank(*l->name)) l->name++;
    while (l->nameEnd > l->name && isBlank(l->nameEnd[-1])) l->nameEnd--;
    return l->next;
}

static int lower(int c) { return c >= 'A' && c <= 'Z' ? c + 32 : c; }

static int nameIs(const Line *l, const char *name)
{
    size_t n = strlen(name);
    if ((size_t)(l->nameEnd - l->name) != n) return 0;
    for (size_t i = 0; i < n; i++)
        if (lower((unsigned char)l->name[i]) != lower((unsigned char)name[i])) return 0;
    return 1;
}

/* Finds the section: its header line, and where its last key line ends (the end of the header
   when it has none) and where the section ends. Returns 0 when the section is missing. */
static int findSection(const char *data, const char *section, Line *header, const char **lastKeyEnd, const char **sectionEnd)
{
    Line l;
    const char *p = data;
    while (*p) {
        p = parseLine(p, &l);
        if (l.isSection && nameIs(&l, section)) {
            *header = l;
            *lastKeyEnd = l.next;
            while (*p) {
                const char *lineStart = p;
                p = parseLine(p, &l);
                if (l.isSection) { *sectionEnd = lineStart; return 1; }
                if (l.start != l.end) *lastKeyEnd = l.next;
            }
            *sectionEnd = p;
            return 1;
        }
    }
    return 0;
}


/* Appends code page 1250 text [s, e) to buf as UTF-8 at *pos, whole characters only, while it
   fits below limit; *units counts the UTF-16 characters. Returns 0 when something didn't fit. */
static int putText(char *buf, int *pos, int *units, int limit, const char *s, const char *e)
{
    initCp1250();
    for (; s < e; s++) {
        uint16_t c = cp1250[(unsigned char)*s];
        int n = c < 0x80 ? 1 : c < 0x800 ? 2 : 3;
        if (*pos + n > limit) return 0;
        if (n == 1) buf[(*pos)++] = (char)c;
        else if (n == 2) { buf[(*pos)++] = (char)(0xC0 | c >> 6); buf[(*pos)++] = (char)(0x80 | (c & 0x3F)); }
        else { buf[(*pos)++] = (char)(0xE0 | c >> 12); buf[(*pos)++] = (char)(0x80 | (c >> 6 & 0x3F)); buf[(*pos)++] = (char)(0x80 | (c & 0x3F)); }
        (*units)++;
    }
    return 1;
}

/* Names (of sections, or of the keys of one section), each followed by NUL, then one more NUL.
   When they don't fit, the last one is cut short and followed by two NULs. A section without
   keys gives -1, so that the caller copies the default. */
static int listNames(const char *data, const char *section, char *buf, int nSize)
{
    int pos = 0, units = 0, inSection = 0;
    Line l;
    const char *p = data ? data : "";
    if (nSize < 2) { buf[0] = 0; return 0; }
    while (*p) {
        p = parseLine(p, &l);
        if (l.isSection) inSection = section && nameIs(&l, section);
        if ((!section && l.isSection) || (inSection && l.isKey)) {
            if (!putText(buf, &pos, &units, nSize - 2, l.name, l.nameEnd)) {
                buf[pos] = buf[pos + 1] = 0;
                return units;
            }
            buf[pos++] = 0;
            units++;
        }
    }
    buf[pos] = 0;
    return units == 0 && section ? -1 : units;
}

int GetPrivateProfileStringW(char *lpAppName, char *lpKeyName, char *lpDefault,
                             char *lpReturnedString, int nSize, char *lpFileName)
{
    if (!lpReturnedString || nSize <= 0) return 0;
    size_t size = 0;
    char *data = NULL;
    if (lpFileName) {
        char *path = toPath(lpFileName);
        data = readFile(path, &size);
        free(path);
    }
    char *section = lpAppName ? toAnsi(lpAppName) : NULL;
    int ret = -1;

    if (!lpAppName || !lpKeyName) {
        ret = listNames(data, section, lpReturnedString, nSize);
    } else if (data) {
        char *key = toAnsi(lpKeyName);
        Line header, l;
        const char *lastKeyEnd, *sectionEnd;
        if (findSection(data, section, &header, &lastKeyEnd, &sectionEnd)) {
            const char *p = header.next;
            while (p < sectionEnd) {
                p = parseLine(p, &l);
                if (l.isKey && nameIs(&l, key)) {
                    if (l.value) {
                        const char *v = l.value, *e = l.valueEnd;
                        int pos = 0;
                        /* a pair of enclosing quotes is dropped */
                        if (e - v >= 2 && (*v == '"' || *v == '\'') && e[-1] == *v) { v++; e--; }
                        ret = 0;
                        putText(lpReturnedString, &pos, &ret, nSize - 1, v, e);
                        lpReturnedString[pos] = 0;
                    }
                    break;
                }
            }
        }
        free(key);
    }

    if (ret < 0) {
        /* missing key: the default, without trailing blanks, cut to whole characters */
        const char *d = lpDefault ? lpDefault : "", *end = d + strlen(d), *p = d;
        int pos = 0;
        while (end > d && end[-1] == ' ') end--;
        ret = 0;
        while (p < end && (p - d) + seqLen((unsigned char)*p) <= nSize - 1) {
            const char *c = p;
            ret += nextChar(&p) >= 0x10000 ? 2 : 1;
            while (c < p) lpReturnedString[pos++] = *c++;
        }
        lpReturnedString[pos] = 0;
    }
    free(section);
    free(data);
    fitCopyBack(lpAppName);
    fitCopyBack(lpKeyName);
    fitCopyBack(lpDefault);
    fitCopyBack(lpFileName);
    return ret;
}

int WritePrivateProfileStringW(char *lpAppName, char *lpKeyName, char *lpString, char *lpFileName)
{
    if (!lpAppName || !lpFileName) return 0;
    char *path = toPath(lpFileName);
    size_t size = 0;
    char *data = readFile(path, &size);
    if (!data) data = calloc(1, 1);
    char *section = toAnsi(lpAppName);
    char *key = lpKeyName ? toAnsi(lpKeyName) : NULL;
    char *value = lpString ? toAnsi(lpString) : NULL;

    /* the new file is data[0, cutFrom) + insert + data[cutTo, size) */
    size_t cutFrom = size, cutTo = size;
    char *insert = NULL;
    Line header, l;
    const char *lastKeyEnd, *sectionEnd;
    int changed = 1;

    if (findSection(data, section, &header, &lastKeyEnd, &sectionEnd)) {
        if (!key) {
            cutFrom = (size_t)(header.start - data);
            cutTo = (size_t)(sectionEnd - data);
        } else {
            const char *p = header.next;
            int found = 0;
            while (p < sectionEnd) {
                p = parseLine(p, &l);
                if (l.isKey && nameIs(&l, key)) {
                    found = 1;
                    cutFrom = (size_t)(l.start - data);
                    cutTo = (size_t)(l.next - data);
                    if (value) {
                        /* the line keeps the name as the file spells it */
                        size_t n = (size_t)(l.nameEnd - l.name);
                        insert = malloc(n + strlen(value) + 4);
                        sprintf(insert, "%.*s=%s\r\n", (int)n, l.name, value);
                    }
                    break;
                }
            }
            if (!found) {
                if (value) {
                    cutFrom = cutTo = (size_t)(lastKeyEnd - data);
                    insert = malloc(strlen(key) + strlen(value) + 6);
                    /* a last line without a line break gets one first */
                    sprintf(insert, "%s%s=%s\r\n",
                            cutFrom > 0 && data[cutFrom - 1] != '\n' && data[cutFrom - 1] != '\r' ? "\r\n" : "", key, value);
                } else changed = 0;
            }
        }
    } else if (key && value) {
        insert = malloc(strlen(section) + strlen(key) + strlen(value) + 12);
        sprintf(insert, "%s[%s]\r\n%s=%s\r\n",
                size > 0 && data[size - 1] != '\n' && data[size - 1] != '\r' ? "\r\n" : "", section, key, value);
    } else changed = 0;

    int ret = 1;
    if (changed) {
        FILE *f = fopen(path, "wb");
        if (!f) ret = 0;
        else {
            fwrite(data, 1, cutFrom, f);
            if (insert) fputs(insert, f);
            fwrite(data + cutTo, 1, size - cutTo, f);
            if (fclose(f) != 0) ret = 0;
        }
    }
    free(insert);
    free(value);
    free(key);
    free(section);
    free(data);
    free(path);
    fitCopyBack(lpAppName);
    fitCopyBack(lpKeyName);
    fitCopyBack(lpString);
    fitCopyBack(lpFileName);
    return ret;
}
