/* Stand-in for KERNEL32.DLL's WritePrivateProfileStringA and GetPrivateProfileStringA (the INI
   calls of Form1), for Mono on Linux; src/App.config maps KERNEL32.DLL to this library. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* Characters .NET counts in a UTF-8 string: one per lead byte, two for a four-byte one. */
static size_t chars(const char *s)
{
    size_t n = 0;
    for (; *s; s++)
        if ((*s & 0xC0) != 0x80)
            n += ((unsigned char)*s >= 0xF0) ? 2 : 1;
    return n;
}

/* Mono copies each string argument back by decoding as many bytes as it had characters, so
   those bytes must end on a whole character: a cut one becomes spaces. */
static void settle(char *s, size_t n)
{
    size_t i = 0;
    while (i < n) {
        unsigned char c = s[i];
        size_t len = c < 0x80 ? 1 : c >= 0xF0 ? 4 : c >= 0xE0 ? 3 : c >= 0xC0 ? 2 : 0, k = 1;
        while (k < len && i + k < n && (s[i + k] & 0xC0) == 0x80)
            k++;
        if (len == 0 || k < len)
            memset(s + i, ' ', k);
        i += k;
    }
}

static char *unix_path(const char *name)
{
    char *p = strdup(name), *c;
    for (c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

static char *load(const char *path, size_t *size)
{
    FILE *f = fopen(path, "rb");
    char *text;
    *size = 0;
    if (!f)
        return calloc(1, 1);
    fseek(f, 0, SEEK_END);
    *size = ftell(f);
    rewind(f);
    text = malloc(*size + 1);
    *size = fread(text, 1, *size, f);
    text[*size] = 0;
    fclose(f);
    return text;
}

static const char *skip(const char *p, const char *end)
{
    while (p < end && (*p == ' ' || *p == '\t'))
        p++;
    return p;
}

static const char *trim(const char *begin, const char *p)
{
    while (p > begin && (p[-1] == ' ' || p[-1] == '\t' || p[-1] == '\r'))
        p--;
    return p;
}

/* Finds section app and its key in text. *insert is where a new key goes (the section's end,
   or NULL when the section is missing); a found key's value is [*value, *value_end) on the
   line [*line, *line_end). Returns 1 when the key is there. */
static int find(const char *text, const char *app, const char *key, const char **insert,
                const char **line, const char **line_end, const char **value, const char **value_end)
{
    const char *p = text;
    int inside = 0;
    *insert = NULL;
    while (*p) {
        const char *end = strchr(p, '\n'), *next, *b, *e;
        end = end ? end : p + strlen(p);
        next = *end ? end + 1 : end;
        b = skip(p, end);
        e = trim(b, end);
        if (b < e && *b == '[') {
            const char *close = memchr(b, ']', e - b);
            if (inside)
                return 0;
            inside = close && (size_t)(close - b - 1) == strlen(app) && strncasecmp(b + 1, app, close - b - 1) == 0;
            if (inside)
                *insert = next;
        } else if (inside) {
            const char *eq = memchr(b, '=', e - b);
            if (eq && (size_t)(trim(b, eq) - b) == strlen(key) && strncasecmp(b, key, strlen(key)) == 0) {
                *line = p;
                *line_end = next;
                *value = skip(eq + 1, e);
                *value_end = e;
                return 1;
            }
            if (b < e)
                *insert = next;
        }
        p = next;
    }
    return 0;
}

int WritePrivateProfileStringA(char *app, char *key, char *string, char *file)
{
    size_t n_app = chars(app), n_key = chars(key), n_string = chars(string), n_file = chars(file);
    char *path = unix_path(file), *text;
    const char *insert, *line, *line_end, *value, *value_end;
    size_t size;
    FILE *f;
    int ok = 0;
    text = load(path, &size);
    f = fopen(path, "wb");
    if (f) {
        if (find(text, app, key, &insert, &line, &line_end, &value, &value_end)) {
            fwrite(text, 1, line - text, f);
            fprintf(f, "%s=%s\r\n", key, string);
            fputs(line_end, f);
        } else if (insert) {
            fwrite(text, 1, insert - text, f);
            if (insert > text && insert[-1] != '\n')
                fputs("\r\n", f);
            fprintf(f, "%s=%s\r\n", key, string);
            fputs(insert, f);
        } else {
            fputs(text, f);
            if (size && text[size - 1] != '\n')
                fputs("\r\n", f);
            fprintf(f, "[%s]\r\n%s=%s\r\n", app, key, string);
        }
        ok = fclose(f) == 0;
    }
    free(text);
    free(path);
    settle(app, n_app);
    settle(key, n_key);
    settle(string, n_string);
    settle(file, n_file);
    return ok;
}

int GetPrivateProfileStringA(char *app, char *key, char *def, char *returned, int size, char *file)
{
    size_t n_app = chars(app), n_key = chars(key), n_def = chars(def), n_returned = chars(returned),
           n_file = chars(file), length, whole;
    char *path = unix_path(file), *text;
    const char *insert, *line, *line_end, *value, *value_end;
    text = load(path, &length);
    if (find(text, app, key, &insert, &line, &line_end, &value, &value_end)) {
        length = value_end - value;
    } else {
        value = def;
        length = strlen(def);
    }
    /* At most size - 1 bytes, cut where a character begins. */
    whole = length < (size_t)size - 1 ? length : (size_t)size - 1;
    while (whole > 0 && whole < length && (value[whole] & 0xC0) == 0x80)
        whole--;
    memmove(returned, value, whole);
    returned[whole] = 0;
    free(text);
    free(path);
    settle(app, n_app);
    settle(key, n_key);
    settle(def, n_def);
    settle(returned + whole + 1, n_returned > whole + 1 ? n_returned - whole - 1 : 0);
    settle(file, n_file);
    return (int)whole;
}
