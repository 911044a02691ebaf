/*
 * Stand-in for the two KERNEL32.DLL profile functions that IniFileIO declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA), for running under Mono
 * where no Windows DLL exists. src/App.config maps KERNEL32.DLL to this library
 * on non-Windows systems only. It reads and writes the INI file that each call names.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

/* Reads the whole file; returns NULL when it cannot be opened. */
static char *read_file(const char *path)
{
    FILE *f = fopen(path, "rb");
    char *text;
    long size;

    if (f == NULL)
        return NULL;
    fseek(f, 0, SEEK_END);
    size = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(size + 1);
    size = (long)fread(text, 1, size, f);
    text[size] = '\0';
    fclose(f);
    return text;
}

/* Strips spaces and line ends from both sides of s[0..len) in place; returns the new start. */
static char *trim(char *s, size_t len)
{
    while (len > 0 && isspace((unsigned char)s[len - 1]))
        len--;
    s[len] = '\0';
    while (isspace((unsigned char)*s))
        s++;
    return s;
}

/* When line is "[section]", copies its name into name and returns 1. */
static int section_name(const char *line, size_t len, char *name, size_t size)
{
    char buf[1024];
    char *s;

    if (len >= sizeof(buf))
        return 0;
    memcpy(buf, line, len);
    s = trim(buf, len);
    len = strlen(s);
    if (len < 2 || s[0] != '[' || s[len - 1] != ']')
        return 0;
    snprintf(name, size, "%.*s", (int)(len - 2), s + 1);
    return 1;
}

/* When line is "key=value" and key matches, returns a pointer to the value within line. */
static const char *key_value(const char *line, size_t len, const char *key)
{
    const char *eq = memchr(line, '=', len);
    char buf[1024];

    if (eq == NULL || (size_t)(eq - line) >= sizeof(buf))
        return NULL;
    memcpy(buf, line, eq - line);
    return strcasecmp(trim(buf, eq - line), key) == 0 ? eq + 1 : NULL;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    char *text = read_file(file);
    char current[1024] = "";
    char value[1024];
    const char *found = def != NULL ? def : "";
    char *line = text;
    int n;

    while (line != NULL && *line != '\0') {
        size_t len = strcspn(line, "\n");
        const char *v;

        if (!section_name(line, len, current, sizeof(current))
            && strcasecmp(current, app) == 0
            && (v = key_value(line, len, key)) != NULL) {
            size_t vlen = len - (v - line);
            if (vlen >= sizeof(value))
                vlen = sizeof(value) - 1;
            memcpy(value, v, vlen);
            found = trim(value, vlen);
            break;
        }
        line += len;
        if (*line == '\n')
            line++;
    }
    if (size <= 0) {
        free(text);
        return 0;
    }
    n = snprintf(ret, size, "%s", found);
    free(text);
    return n < size ? n : size - 1;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value,
                               const char *file)
{
    char *text = read_file(file);
    char current[1024] = "";
    char *line = text;
    int in_section = 0, seen_section = 0, written = 0;
    FILE *out;

    out = fopen(file, "wb");
    if (out == NULL) {
        free(text);
        return 0;
    }
    while (line != NULL && *line != '\0') {
        size_t len = strcspn(line, "\n");
        size_t next = len + (line[len] == '\n');

        if (section_name(line, len, current, sizeof(current))) {
            if (in_section && !written) {
                fprintf(out, "%s=%s\n", key, value);
                written = 1;
            }
            in_section = strcasecmp(current, app) == 0;
            seen_section |= in_section;
        } else if (in_section && !written && key_value(line, len, key) != NULL) {
            fprintf(out, "%s=%s\n", key, value);
            written = 1;
            line += next;
            continue;
        }
        fwrite(line, 1, len, out);
        fputc('\n', out);
        line += next;
    }
    if (!written) {
        if (!seen_section)
            fprintf(out, "[%s]\n", app);
        fprintf(out, "%s=%s\n", key, value);
    }
    free(text);
    return fclose(out) == 0;
}
