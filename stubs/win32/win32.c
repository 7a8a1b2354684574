/* Stand-in for Windows: the kernel32 and gdi32 members the suite declares, for running under Mono
   on Linux (see build.sh). Called members only:
   - kernel32 WritePrivateProfileString(A), WritePrivateProfileSection: real INI files written the
     way Windows does (strings arrive as UTF-8 under Mono).
   - gdi32 SelectObject and GetFontUnicodeRanges: the font selected into a DC is a libgdiplus font
     (what Mono's Font.ToHfont() hands over); its family comes from libgdiplus and its character
     coverage from fontconfig. DeleteObject: that font is the Font's own and goes with it. */
#include <dlfcn.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <fontconfig/fontconfig.h>

/* ---------- kernel32: INI files ---------- */

typedef struct { char **line; int n, cap; } Ini;

static void ini_add(Ini *f, int at, const char *s, size_t len)
{
    if (f->n == f->cap) { f->cap = f->cap ? f->cap * 2 : 16; f->line = realloc(f->line, f->cap * sizeof(char *)); }
    memmove(f->line + at + 1, f->line + at, (f->n - at) * sizeof(char *));
    f->line[at] = strndup(s, len); f->n++;
}

static void ini_del(Ini *f, int from, int to)
{
    for (int i = from; i < to; i++) free(f->line[i]);
    memmove(f->line + from, f->line + to, (f->n - to) * sizeof(char *));
    f->n -= to - from;
}

static void ini_free(Ini *f) { ini_del(f, 0, f->n); free(f->line); }

/* Opens a Windows path: '\\' separates folders as '/' does. */
static FILE *open_path(const char *path, const char *mode)
{
    char *p = strdup(path);
    for (char *c = p; *c; c++) if (*c == '\\') *c = '/';
    FILE *fp = fopen(p, mode);
    free(p);
    return fp;
}

/* Reads the file's lines (CR LF or LF); a missing file is an empty one. */
static void ini_read(Ini *f, const char *path)
{
    memset(f, 0, sizeof *f);
    FILE *fp = open_path(path, "rb");
    if (!fp) return;
    char *buf = NULL; size_t len = 0, cap = 0, r;
    do {
        if (len + 4096 > cap) buf = realloc(buf, cap = cap * 2 + 4096);
        r = fread(buf + len, 1, cap - len, fp); len += r;
    } while (r > 0);
    fclose(fp);
    char *p = buf, *end = buf + len;
    while (p < end) {
        char *nl = memchr(p, '\n', end - p), *e = nl ? nl : end;
        size_t l = e - p;
        if (l && p[l - 1] == '\r') l--;
        ini_add(f, f->n, p, l);
        p = nl ? nl + 1 : end;
    }
    free(buf);
}

static int ini_write(Ini *f, const char *path)
{
    FILE *fp = open_path(path, "wb");
    if (!fp) return 0;
    for (int i = 0; i < f->n; i++) fprintf(fp, "%s\r\n", f->line[i]);
    return fclose(fp) == 0;
}

/* The trimmed part [*s, return) of s[0..len). */
static const char *trim(const char *s, size_t len, const char **start)
{
    const char *e = s + len;
    while (s < e && (*s == ' ' || *s == '\t')) s++;
    while (e > s && (e[-1] == ' ' || e[-1] == '\t')) e--;
    *start = s; return e;
}

static int same(const char *a, const char *ae, const char *b)
{
    return (size_t)(ae - a) == strlen(b) && strncasecmp(a, b, ae - a) == 0;
}

/* A "[name]" line: gives the name's bounds. */
static int is_section(const char *line, const char **name, const char **name_end)
{
    const char *s, *e = trim(line, strlen(line), &s);
    if (s == e || *s != '[') return 0;
    const char *close = memchr(s + 1, ']', e - s - 1);
    *name_end = trim(s + 1, (close ? close : e) - s - 1, name);
    return 1;
}

/* A "key=value" line: gives the key's bounds. */
static int is_key(const char *line, const char **key, const char **key_end)
{
    const char *s, *e = trim(line, strlen(line), &s);
    if (s == e) return 0;
    const char *eq = memchr(s, '=', e - s);
    *key_end = trim(s, (eq ? eq : e) - s, key);
    return 1;
}

/* Index of the first section called name (case-insensitive) and, in *end, of the line after it. */
static int find_section(Ini *f, const char *name, int *end)
{
    const char *s, *e;
    for (int i = 0; i < f->n; i++) {
        if (!is_section(f->line[i], &s, &e) || !same(s, e, name)) continue;
        for (*end = i + 1; *end < f->n && !is_section(f->line[*end], &s, &e); (*end)++) ;
        return i;
    }
    return -1;
}

static int find_key(Ini *f, int from, int to, const char *key)
{
    const char *s, *e;
    for (int i = from; i < to; i++)
        if (is_key(f->line[i], &s, &e) && same(s, e, key)) return i;
    return -1;
}

static char *key_line(const char *key, size_t keylen, const char *value)
{
    char *l = malloc(keylen + strlen(value) + 2);
    sprintf(l, "%.*s=%s", (int)keylen, key, value);
    return l;
}

/* Sets key=value in the section (a new section is appended at the end of the file). */
int WritePrivateProfileString(const char *app, const char *key, const char *value, const char *path)
{
    Ini f; ini_read(&f, path);
    int end, sec = find_section(&f, app, &end), k = sec >= 0 ? find_key(&f, sec + 1, end, key) : -1;
    const char *s, *e;
    char *l;
    if (sec < 0) {
        l = malloc(strlen(app) + 3); sprintf(l, "[%s]", app);
        ini_add(&f, f.n, l, strlen(l)); free(l);
        l = key_line(key, strlen(key), value); ini_add(&f, f.n, l, strlen(l)); free(l);
    } else if (k >= 0) {
        is_key(f.line[k], &s, &e);
        l = key_line(s, e - s, value); free(f.line[k]); f.line[k] = l;
    } else {
        l = key_line(key, strlen(key), value);
        ini_add(&f, end, l, strlen(l)); free(l);
    }
    int ok = ini_write(&f, path);
    ini_free(&f);
    return ok;
}

/* Called with no section only (INIFile.Flush): nothing is cached, so nothing to do. */
int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *path)
{
    return 1;
}

/* Called with no list only (INIFile.DeleteSection): deletes the section with its keys. */
int WritePrivateProfileSection(const char *app, const char *list, const char *path)
{
    Ini f; ini_read(&f, path);
    int end, sec = find_section(&f, app, &end);
    if (sec >= 0) ini_del(&f, sec, end);
    int ok = sec < 0 || ini_write(&f, path);
    ini_free(&f);
    return ok;
}

/* ---------- gdi32: fonts ---------- */

/* The object selected into each DC (Mono's HDC is the libgdiplus Graphics). */
static struct { void *dc, *obj; } selected[64];

void *SelectObject(void *dc, void *obj)
{
    int free_slot = -1;
    for (int i = 0; i < 64; i++) {
        if (selected[i].dc == dc) {
            void *old = selected[i].obj;
            selected[i].obj = obj;
            if (!obj) selected[i].dc = NULL;
            return old;
        }
        if (!selected[i].dc && free_slot < 0) free_slot = i;
    }
    if (obj && free_slot >= 0) { selected[free_slot].dc = dc; selected[free_slot].obj = obj; }
    return NULL;
}

int DeleteObject(void *obj)
{
    return obj != NULL;
}

static void *gdiplus(const char *name)
{
    static void *lib;
    if (!lib) lib = dlopen("libgdiplus.so.0", RTLD_LAZY);
    return lib ? dlsym(lib, name) : NULL;
}

/* The family name (UTF-8) of a libgdiplus font. */
static int font_family(void *font, char *out, size_t size)
{
    int (*get_family)(void *, void **) = gdiplus("GdipGetFamily");
    int (*get_name)(void *, uint16_t *, uint16_t) = gdiplus("GdipGetFamilyName");
    int (*delete_family)(void *) = gdiplus("GdipDeleteFontFamily");
    void *family = NULL;
    uint16_t name[33] = {0};
    if (!get_family || !get_name || get_family(font, &family) != 0 || !family) return 0;
    int ok = get_name(family, name, 0) == 0;
    if (delete_family) delete_family(family);
    size_t o = 0;
    for (int i = 0; ok && name[i] && i < 32 && o + 4 < size; i++) {
        uint32_t c = name[i];
        if (c >= 0xD800 && c < 0xDC00 && name[i + 1] >= 0xDC00 && name[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (name[++i] - 0xDC00);
        if (c < 0x80) out[o++] = c;
        else if (c < 0x800) { out[o++] = 0xC0 | c >> 6; out[o++] = 0x80 | (c & 0x3F); }
        else if (c < 0x10000) { out[o++] = 0xE0 | c >> 12; out[o++] = 0x80 | (c >> 6 & 0x3F); out[o++] = 0x80 | (c & 0x3F); }
        else { out[o++] = 0xF0 | c >> 18; out[o++] = 0x80 | (c >> 12 & 0x3F); out[o++] = 0x80 | (c >> 6 & 0x3F); out[o++] = 0x80 | (c & 0x3F); }
    }
    out[o] = 0;
    return ok && o > 0;
}

/* Fills a GLYPHSET (cbThis, flAccel, cGlyphsSupported, cRanges, then WCRANGE {wcLow, cGlyphs}
   pairs) with the Unicode (BMP) coverage of the font selected into the DC; returns its size, also
   when gs is NULL. */
unsigned int GetFontUnicodeRanges(void *dc, void *gs)
{
    void *font = NULL;
    char family[160];
    for (int i = 0; i < 64; i++) if (selected[i].dc == dc && dc) font = selected[i].obj;
    if (!font || !font_family(font, family, sizeof family) || !FcInit()) return 0;

    FcPattern *pat = FcPatternCreate(), *match;
    FcResult res;
    FcCharSet *cs;
    FcPatternAddString(pat, FC_FAMILY, (const FcChar8 *)family);
    FcConfigSubstitute(NULL, pat, FcMatchPattern);
    FcDefaultSubstitute(pat);
    match = FcFontMatch(NULL, pat, &res);
    FcPatternDestroy(pat);
    if (!match) return 0;
    if (FcPatternGetCharSet(match, FC_CHARSET, 0, &cs) != FcResultMatch) { FcPatternDestroy(match); return 0; }

    uint16_t *range = NULL;   /* low, count pairs */
    uint32_t n = 0, cap = 0, total = 0;
    FcChar32 map[FC_CHARSET_MAP_SIZE], next, base;
    for (base = FcCharSetFirstPage(cs, map, &next); base != FC_CHARSET_DONE && base < 0x10000;
         base = FcCharSetNextPage(cs, map, &next)) {
        for (uint32_t c = base; c < base + 256; c++) {
            if (!(map[(c - base) >> 5] & (1u << (c & 31)))) continue;
            total++;
            if (n && range[2 * n - 2] + range[2 * n - 1] == c && range[2 * n - 1] < 0xFFFF) { range[2 * n - 1]++; continue; }
            if (n == cap) range = realloc(range, (cap = cap * 2 + 64) * 2 * sizeof(uint16_t));
            range[2 * n] = (uint16_t)c; range[2 * n + 1] = 1; n++;
        }
    }
    FcPatternDestroy(match);

    unsigned int size = 16 + 4 * n;
    if (gs) {
        uint32_t head[4] = { size, 0, total, n };
        memcpy(gs, head, 16);
        if (n) memcpy((char *)gs + 16, range, 4 * n);
    }
    free(range);
    return size;
}
