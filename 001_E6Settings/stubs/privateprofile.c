/* Stand-in for the two INI calls of kernel32.dll that AppUtils declares, for Mono on systems
 * without that DLL (mapped by the <dllmap> in App.config). Strings come as UTF-16, as the
 * declarations pass them; files are INI text in UTF-8.
 * GetPrivateProfileString: the value of section/key (names compared without case), else the
 * default, cut to size - 1 characters; returns the characters copied.
 * WritePrivateProfileString: sets the key, a NULL value deletes the key, a NULL key deletes the
 * section; a missing file or section is created. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

typedef uint16_t wchar16;

static char *to_utf8(const wchar16 *s) {
    size_t n = 0;
    while (s[n]) n++;
    char *out = malloc(n * 3 + 1), *p = out;
    for (size_t i = 0; i < n; i++) {
        unsigned c = s[i];
        if (c < 0x80) *p++ = (char)c;
        else if (c < 0x800) { *p++ = (char)(0xC0 | c >> 6); *p++ = (char)(0x80 | (c & 0x3F)); }
        else { *p++ = (char)(0xE0 | c >> 12); *p++ = (char)(0x80 | (c >> 6 & 0x3F)); *p++ = (char)(0x80 | (c & 0x3F)); }
    }
    *p = 0;
    return out;
}

/* Writes at most size - 1 UTF-16 units of the UTF-8 text s, and the terminator; returns the count. */
static int from_utf8(const char *s, wchar16 *out, int size) {
    int n = 0;
    while (*s && n < size - 1) {
        unsigned char c = (unsigned char)*s++;
        unsigned v = c;
        if (c >= 0xE0 && s[0] && s[1]) { v = (c & 0x0F) << 12 | (s[0] & 0x3F) << 6 | (s[1] & 0x3F); s += 2; }
        else if (c >= 0xC0 && s[0]) { v = (c & 0x1F) << 6 | (s[0] & 0x3F); s += 1; }
        out[n++] = (wchar16)v;
    }
    if (size > 0) out[n] = 0;
    return n;
}

static char *trim(char *s) {
    while (*s == ' ' || *s == '\t') s++;
    char *e = s + strlen(s);
    while (e > s && strchr(" \t\r\n", e[-1])) *--e = 0;
    return s;
}

typedef struct { char **lines; int count; } Ini;

static Ini load(const char *path) {
    Ini ini = {NULL, 0};
    FILE *f = fopen(path, "r");
    if (!f) return ini;
    char buf[4096];
    while (fgets(buf, sizeof buf, f)) {
        ini.lines = realloc(ini.lines, sizeof(char *) * (ini.count + 1));
        ini.lines[ini.count++] = strdup(trim(buf));
    }
    fclose(f);
    return ini;
}

/* The section name of a "[name]" line, or NULL. */
static char *section_of(char *line, char *name, size_t size) {
    size_t n = strlen(line);
    if (n < 2 || line[0] != '[' || line[n - 1] != ']' || n - 2 >= size) return NULL;
    memcpy(name, line + 1, n - 2);
    name[n - 2] = 0;
    return trim(name);
}

/* The index of the section's header line, or -1. */
static int find_section(Ini *ini, const char *section) {
    char name[4096];
    for (int i = 0; i < ini->count; i++) {
        char *s = section_of(ini->lines[i], name, sizeof name);
        if (s && strcasecmp(s, section) == 0) return i;
    }
    return -1;
}

/* The end of the section that starts at header: the next header or the end of the file. */
static int section_end(Ini *ini, int header) {
    char name[4096];
    int i = header + 1;
    while (i < ini->count && !section_of(ini->lines[i], name, sizeof name)) i++;
    return i;
}

/* The index of the key's line within the section, or -1; *value points at its value. */
static int find_key(Ini *ini, int header, const char *key, char **value) {
    for (int i = header + 1, end = section_end(ini, header); i < end; i++) {
        char *eq = strchr(ini->lines[i], '=');
        if (!eq || ini->lines[i][0] == ';') continue;
        char name[4096];
        size_t n = (size_t)(eq - ini->lines[i]);
        if (n >= sizeof name) continue;
        memcpy(name, ini->lines[i], n);
        name[n] = 0;
        if (strcasecmp(trim(name), key) == 0) { if (value) *value = trim(eq + 1); return i; }
    }
    return -1;
}

static void release(Ini *ini) {
    for (int i = 0; i < ini->count; i++) free(ini->lines[i]);
    free(ini->lines);
}

static void remove_lines(Ini *ini, int from, int to) {
    for (int i = from; i < to; i++) free(ini->lines[i]);
    memmove(ini->lines + from, ini->lines + to, sizeof(char *) * (ini->count - to));
    ini->count -= to - from;
}

static void insert_line(Ini *ini, int at, char *line) {
    ini->lines = realloc(ini->lines, sizeof(char *) * (ini->count + 1));
    memmove(ini->lines + at + 1, ini->lines + at, sizeof(char *) * (ini->count - at));
    ini->lines[at] = line;
    ini->count++;
}

static char *join(const char *a, const char *b, const char *c) {
    char *s = malloc(strlen(a) + strlen(b) + strlen(c) + 1);
    strcpy(s, a);
    strcat(s, b);
    strcat(s, c);
    return s;
}

int GetPrivateProfileString(const wchar16 *section, const wchar16 *key, const wchar16 *defaultValue,
                            wchar16 *result, int size, const wchar16 *fileName) {
    char *path = to_utf8(fileName), *sec = to_utf8(section), *k = to_utf8(key);
    char *def = defaultValue ? to_utf8(defaultValue) : strdup(""), *value = NULL;
    Ini ini = load(path);
    int header = find_section(&ini, sec);
    if (header < 0 || find_key(&ini, header, k, &value) < 0) value = trim(def);
    int n = from_utf8(value, result, size);
    release(&ini);
    free(path); free(sec); free(k); free(def);
    return n;
}

int WritePrivateProfileString(const wchar16 *section, const wchar16 *key, const wchar16 *value,
                              const wchar16 *fileName) {
    char *path = to_utf8(fileName), *sec = to_utf8(section);
    Ini ini = load(path);
    int header = find_section(&ini, sec), changed = 1;
    if (!key) {
        if (header >= 0) remove_lines(&ini, header, section_end(&ini, header));
        else changed = 0;
    } else {
        char *k = to_utf8(key);
        int line = header < 0 ? -1 : find_key(&ini, header, k, NULL);
        if (!value) {
            if (line >= 0) remove_lines(&ini, line, line + 1);
            else changed = 0;
        } else {
            char *v = to_utf8(value), *entry = join(k, "=", v);
            if (line >= 0) { free(ini.lines[line]); ini.lines[line] = entry; }
            else {
                if (header < 0) { header = ini.count; insert_line(&ini, header, join("[", sec, "]")); }
                insert_line(&ini, section_end(&ini, header), entry);
            }
            free(v);
        }
        free(k);
    }
    FILE *f = changed ? fopen(path, "w") : NULL;
    if (f) for (int i = 0; i < ini.count; i++) fprintf(f, "%s\n", ini.lines[i]);
    release(&ini);
    free(path); free(sec);
    if (!f) return !changed;
    fclose(f);
    return 1;
}
