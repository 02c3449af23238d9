/* Stand-in for the two profile functions of the Windows DLL kernel32 that basINIAccess calls,
 * GetPrivateProfileStringW and WritePrivateProfileStringW, for Mono, which looks for
 * Lib "kernel32" as libkernel32.so beside the program. Strings come and go as UTF-16; the INI
 * file is kept as UTF-8 text. Section and key names match without regard to case, and '\' in a
 * path is a separator. */
#include <ctype.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

typedef uint16_t WCHAR;

/* UTF-16 to a new UTF-8 string; NULL stays NULL. */
static char *to_utf8(const WCHAR *s)
{
    size_t n = 0, o = 0;
    char *out;
    if (!s)
        return NULL;
    while (s[n])
        n++;
    out = malloc(n * 3 + 1);
    for (size_t i = 0; i < n; i++) {
        uint32_t c = s[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < n && s[i + 1] >= 0xDC00 && s[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (s[++i] - 0xDC00);
        if (c < 0x80) {
            out[o++] = (char)c;
        } else if (c < 0x800) {
            out[o++] = (char)(0xC0 | c >> 6);
            out[o++] = (char)(0x80 | (c & 0x3F));
        } else if (c < 0x10000) {
            out[o++] = (char)(0xE0 | c >> 12);
            out[o++] = (char)(0x80 | ((c >> 6) & 0x3F));
            out[o++] = (char)(0x80 | (c & 0x3F));
        } else {
            out[o++] = (char)(0xF0 | c >> 18);
            out[o++] = (char)(0x80 | ((c >> 12) & 0x3F));
            out[o++] = (char)(0x80 | ((c >> 6) & 0x3F));
            out[o++] = (char)(0x80 | (c & 0x3F));
        }
    }
    out[o] = 0;
    return out;
}

/* UTF-8 into the caller's UTF-16 buffer of size units, cut to size - 1 and ended with 0;
 * returns the units copied. */
static uint32_t copy_out(const char *s, WCHAR *buf, uint32_t size)
{
    uint32_t o = 0;
    const unsigned char *p = (const unsigned char *)s;
    if (!buf || size == 0)
        return 0;
    while (*p) {
        uint32_t c = *p++;
        int more = c >= 0xF0 ? 3 : c >= 0xE0 ? 2 : c >= 0xC0 ? 1 : 0;
        if (more)
            c &= 0x3F >> more;
        for (; more && (*p & 0xC0) == 0x80; more--)
            c = (c << 6) | (*p++ & 0x3F);
        if (o + (c >= 0x10000 ? 2 : 1) > size - 1)
            break;
        if (c >= 0x10000) {
            buf[o++] = (WCHAR)(0xD800 + ((c - 0x10000) >> 10));
            buf[o++] = (WCHAR)(0xDC00 + ((c - 0x10000) & 0x3FF));
        } else {
            buf[o++] = (WCHAR)c;
        }
    }
    buf[o] = 0;
    return o;
}

static char *fix_path(const WCHAR *file)
{
    char *path = to_utf8(file);
    for (char *p = path; p && *p; p++)
        if (*p == '\\')
            *p = '/';
    return path;
}

/* The file as lines, without their line ends; NULL with *count 0 when it can't be read. */
static char **read_lines(const char *path, size_t *count)
{
    FILE *f = fopen(path, "rb");
    char **lines = NULL, *text;
    long len;
    *count = 0;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    len = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(len + 1);
    len = (long)fread(text, 1, len, f);
    text[len] = 0;
    fclose(f);
    for (char *line = text, *end; *line; line = end) {
        end = strchr(line, '\n');
        end = end ? end + 1 : line + strlen(line);
        lines = realloc(lines, (*count + 1) * sizeof *lines);
        lines[*count] = strndup(line, end - line);
        lines[*count][strcspn(lines[*count], "\r\n")] = 0;
        (*count)++;
    }
    free(text);
    return lines;
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s))
        s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1]))
        *--e = 0;
    return s;
}

/* Whether the line is the header of a section, and if a name is given, of that one. */
static int is_section(const char *line, const char *name)
{
    char buf[1024], *s;
    snprintf(buf, sizeof buf, "%s", line);
    s = trim(buf);
    if (*s != '[' || !strchr(s, ']'))
        return 0;
    *strchr(s, ']') = 0;
    return !name || strcasecmp(trim(s + 1), name) == 0;
}

/* The value when the line sets that key, else NULL; points into the line. */
static char *key_value(char *line, const char *key)
{
    char *eq = strchr(line, '='), name[1024];
    if (!eq || is_section(line, NULL))
        return NULL;
    snprintf(name, sizeof name, "%.*s", (int)(eq - line), line);
    return strcasecmp(trim(name), key) == 0 ? trim(eq + 1) : NULL;
}

/* The range [first, end) of lines after the section's header, or 0 when there is no such
 * section. */
static int find_section(char **lines, size_t count, const char *section, size_t *first, size_t *end)
{
    for (size_t i = 0; i < count; i++) {
        if (is_section(lines[i], section)) {
            *first = i + 1;
            for (*end = i + 1; *end < count && !is_section(lines[*end], NULL); (*end)++)
                ;
            return 1;
        }
    }
    return 0;
}

static void free_lines(char **lines, size_t count)
{
    for (size_t i = 0; i < count; i++)
        free(lines[i]);
    free(lines);
}

uint32_t GetPrivateProfileStringW(const WCHAR *app, const WCHAR *key, const WCHAR *def,
                                  WCHAR *ret, uint32_t size, const WCHAR *file)
{
    char *path = fix_path(file), *section = to_utf8(app), *name = to_utf8(key), *value = to_utf8(def);
    size_t count = 0, first, end;
    char **lines = path ? read_lines(path, &count) : NULL;
    uint32_t n;
    if (section && name && find_section(lines, count, section, &first, &end)) {
        for (size_t i = first; i < end; i++) {
            char *v = key_value(lines[i], name);
            if (v) {
                free(value);
                value = strdup(v);
                break;
            }
        }
    }
    n = copy_out(value ? value : "", ret, size);
    free_lines(lines, count);
    free(path);
    free(section);
    free(name);
    free(value);
    return n;
}

int WritePrivateProfileStringW(const WCHAR *app, const WCHAR *key, const WCHAR *str, const WCHAR *file)
{
    char *path = fix_path(file), *section = to_utf8(app), *name = to_utf8(key), *value = to_utf8(str);
    size_t count = 0, first = 0, end = 0, drop_from = 0, drop_to = 0;
    char **lines = path ? read_lines(path, &count) : NULL, *added = NULL;
    int found = section && find_section(lines, count, section, &first, &end), ok = 0;
    FILE *f;
    if (!path || !section)
        goto done;
    if (!name) {
        /* No key: the whole section goes. */
        if (found)
            drop_from = first - 1, drop_to = end;
    } else {
        size_t at = end;
        for (size_t i = first; found && i < end && at == end; i++)
            if (key_value(lines[i], name))
                at = i;
        if (found && at < end)
            drop_from = at, drop_to = at + 1;
        if (value) {
            added = malloc(strlen(name) + strlen(value) + strlen(section) + 8);
            if (!found) {
                /* A new section goes at the end of the file. */
                sprintf(added, "[%s]\n%s=%s", section, name, value);
                drop_from = drop_to = count;
            } else if (at == end) {
                /* A new key goes after the last line of the section that isn't blank. */
                sprintf(added, "%s=%s", name, value);
                for (drop_from = drop_to = end; drop_from > first && !lines[drop_from - 1][strspn(lines[drop_from - 1], " \t")];)
                    drop_from = --drop_to;
            } else {
                sprintf(added, "%s=%s", name, value);
            }
        }
    }
    f = fopen(path, "wb");
    if (!f)
        goto done;
    for (size_t i = 0; i <= count; i++) {
        if (i == drop_from && added)
            fprintf(f, "%s\n", added);
        if (i < count && (i < drop_from || i >= drop_to))
            fprintf(f, "%s\n", lines[i]);
    }
    fclose(f);
    ok = 1;
done:
    free_lines(lines, count);
    free(added);
    free(path);
    free(section);
    free(name);
    free(value);
    return ok;
}
