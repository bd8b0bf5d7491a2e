/* Stand-in for the two Windows kernel32 profile calls that Class_IniFile declares, built as
 * libkernel32.so for Mono: reads and writes keys of sections in a plain INI file.
 * A Windows path such as C:\dir\file.ini is taken as /dir/file.ini. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static void unix_path(const char *in, char *out, size_t size)
{
    size_t i;
    if (isalpha((unsigned char)in[0]) && in[1] == ':') in += 2;
    for (i = 0; in[i] && i < size - 1; i++) out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = 0;
    return s;
}

/* Splits "key=value" in place; returns 1 when line is a key of that name. */
static int is_key(char *line, const char *key, char **value)
{
    char *eq = strchr(line, '='), *name;
    if (!eq || line[0] == '[') return 0;
    *eq = 0;
    name = trim(line);
    *value = trim(eq + 1);
    return strcasecmp(name, key) == 0;
}

static int is_section(const char *line, const char *section)
{
    size_t n = strlen(section);
    return line[0] == '[' && strncasecmp(line + 1, section, n) == 0 && line[n + 1] == ']';
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buf, int size, const char *file)
{
    char path[4096], line[4096], *value;
    const char *found = def ? def : "";
    int inside = 0;
    FILE *f;
    unix_path(file, path, sizeof path);
    f = fopen(path, "r");
    while (f && fgets(line, sizeof line, f)) {
        char *l = trim(line);
        if (l[0] == '[') inside = is_section(l, section);
        else if (inside && is_key(l, key, &value)) { found = value; break; }
    }
    if (f) fclose(f);
    if (size <= 0) return 0;
    strncpy(buf, found, size - 1);
    buf[size - 1] = 0;
    return (int)strlen(buf);
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    char path[4096], line[4096], copy[4096], *old;
    char *text = NULL;
    size_t len = 0;
    int inside = 0, done = 0;
    FILE *in, *out = open_memstream(&text, &len);
    unix_path(file, path, sizeof path);
    in = fopen(path, "r");
    while (in && fgets(line, sizeof line, in)) {
        strcpy(copy, line);
        char *l = trim(copy);
        if (l[0] == '[') {
            if (inside && !done) { fprintf(out, "%s=%s\n", key, value); done = 1; }
            inside = is_section(l, section);
        } else if (inside && !done && is_key(l, key, &old)) {
            fprintf(out, "%s=%s\n", key, value);
            done = 1;
            continue;
        }
        fputs(line, out);
        if (line[strlen(line) - 1] != '\n') fputc('\n', out);
    }
    if (in) fclose(in);
    if (!done && !inside) fprintf(out, "[%s]\n", section);
    if (!done) fprintf(out, "%s=%s\n", key, value);
    fclose(out);
    out = fopen(path, "w");
    if (!out) { free(text); return 0; }
    fwrite(text, 1, len, out);
    free(text);
    return fclose(out) == 0;
}
