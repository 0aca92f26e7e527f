/*
 * Stand-in for the two profile functions of Windows' kernel32 that QuaraNia declares in
 * IniFileHandling (GetPrivateProfileStringW, WritePrivateProfileStringW). Mono loads it as
 * libkernel32.so beside QuaraNia.exe and passes every string as UTF-8; the count returned by
 * GetPrivateProfileStringW is in characters. Sections and keys match without regard to case; a
 * write adds or replaces the key, and its section when missing; a Nothing value removes the key.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *read_file(const char *name)
{
    FILE *f = fopen(name, "rb");
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    long size = ftell(f);
    fseek(f, 0, SEEK_SET);
    char *text = malloc(size + 1);
    size = (long)fread(text, 1, size, f);
    text[size] = 0;
    fclose(f);
    return text;
}

/* Copies a line without its surrounding blanks. */
static void trimmed(const char *start, const char *end, char *out, size_t size)
{
    while (start < end && isspace((unsigned char)*start)) start++;
    while (end > start && isspace((unsigned char)end[-1])) end--;
    size_t n = (size_t)(end - start) < size - 1 ? (size_t)(end - start) : size - 1;
    memcpy(out, start, n);
    out[n] = 0;
}

/* Finds the line of key in section: sets *line and *next to its start and to the next line's,
 * or, when the key is absent, *line to NULL and *next to where a new key of the section goes
 * (NULL when the section is absent too). */
static void find(const char *text, const char *section, const char *key, const char **line, const char **next)
{
    char buf[1024];
    int in_section = 0;
    *line = NULL;
    *next = NULL;
    for (const char *p = text; *p; ) {
        const char *eol = strchr(p, '\n');
        const char *after = eol ? eol + 1 : p + strlen(p);
        trimmed(p, eol ? eol : after, buf, sizeof buf);
        if (buf[0] == '[') {
            char *close = strchr(buf, ']');
            if (close) *close = 0;
            in_section = strcasecmp(buf + 1, section) == 0;
            if (in_section) *next = after;
        } else if (in_section && buf[0] && buf[0] != ';') {
            char *eq = strchr(buf, '=');
            if (eq) {
                char name[1024];
                trimmed(buf, eq, name, sizeof name);
                if (strcasecmp(name, key) == 0) {
                    *line = p;
                    *next = after;
                    return;
                }
            }
            *next = after;
        }
        p = after;
    }
}

int GetPrivateProfileStringW(const char *section, const char *key, const char *def, char *ret, int size, const char *file)
{
    char value[10000];
    const char *line = NULL, *next;
    char *text = read_file(file);
    if (text && section && key) find(text, section, key, &line, &next);
    if (line) {
        const char *eq = strchr(line, '=');
        const char *eol = strchr(eq, '\n');
        trimmed(eq + 1, eol ? eol : eq + strlen(eq), value, sizeof value);
    } else {
        trimmed(def ? def : "", def ? def + strlen(def) : "", value, sizeof value);
    }
    free(text);
    /* Whole UTF-8 characters only, as many as fit the caller's buffer. */
    int bytes = 0, chars = 0;
    while (value[bytes] && chars < size - 1) {
        int len = 1;
        while ((value[bytes + len] & 0xC0) == 0x80) len++;
        bytes += len;
        chars++;
    }
    memcpy(ret, value, bytes);
    ret[bytes] = 0;
    return chars;
}

int WritePrivateProfileStringW(const char *section, const char *key, const char *value, const char *file)
{
    const char *line = NULL, *next = NULL;
    char *text = read_file(file);
    if (!text) text = calloc(1, 1);
    find(text, section, key, &line, &next);
    FILE *f = fopen(file, "wb");
    if (!f) {
        free(text);
        return 0;
    }
    const char *end_of_head = line ? line : next ? next : text + strlen(text);
    fwrite(text, 1, end_of_head - text, f);
    if (!line && !next) {
        if (end_of_head > text && end_of_head[-1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n", section);
    } else if (!line && end_of_head > text && end_of_head[-1] != '\n') {
        fputs("\r\n", f);
    }
    if (value) fprintf(f, "%s=%s\r\n", key, value);
    fputs(line ? next : end_of_head, f);
    fclose(f);
    free(text);
    return 1;
}
