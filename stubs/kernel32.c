/*
 * Stand-in for KERNEL32.DLL's INI calls, GetPrivateProfileStringA and WritePrivateProfileStringA,
 * as src/PrivateProfileString.vb declares them. Windows DLLs don't exist under Mono: built into a
 * shared library and loaded with LD_PRELOAD, these two do the real work on a text file of
 * "[section]" and "key=value" lines. Section and key names match without regard to case, and a
 * path with backslashes is read with '\' as the separator, as Windows does.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The whole file as text, with '\' read as '/' in its path; "" when it can't be read. */
static char *read_ini(const char *name, char **path)
{
    char *c, *text;
    long size = 0;
    FILE *f;

    *path = strdup(name);
    for (c = *path; *c; c++)
        if (*c == '\\')
            *c = '/';
    f = fopen(*path, "rb");
    if (f && fseek(f, 0, SEEK_END) == 0)
        size = ftell(f);
    text = calloc(size + 1, 1);
    if (f) {
        rewind(f);
        size = (long)fread(text, 1, size, f);
        text[size] = '\0';
        fclose(f);
    }
    return text;
}

/* The name between a line's start and its end, less the spaces around it, matches want. */
static int name_is(const char *start, const char *end, const char *want)
{
    while (start < end && (*start == ' ' || *start == '\t'))
        start++;
    while (end > start && (end[-1] == ' ' || end[-1] == '\t' || end[-1] == '\r'))
        end--;
    return (size_t)(end - start) == strlen(want) && strncasecmp(start, want, end - start) == 0;
}

/*
 * Finds the key's line within the section. Returns its start or NULL; *section_end is where the
 * section's lines end (the next section's line or the end of text), or NULL with no such section.
 */
static char *find_key(char *text, const char *app, const char *key, char **section_end)
{
    char *line, *next, *eq, *close;
    int inside = 0;

    *section_end = NULL;
    for (line = text; *line; line = next) {
        next = strchr(line, '\n');
        next = next ? next + 1 : line + strlen(line);
        close = memchr(line, ']', next - line);
        if (*line == '[' && close) {
            if (inside)
                return NULL;
            inside = name_is(line + 1, close, app);
            if (inside)
                *section_end = next;
        } else if (inside) {
            eq = memchr(line, '=', next - line);
            if (eq && name_is(line, eq, key))
                return line;
            if (line + strspn(line, " \t\r\n") < next)
                *section_end = next;
        }
    }
    return NULL;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf,
                             int size, const char *file)
{
    char *path, *end, *text = read_ini(file, &path);
    char *line = find_key(text, app, key, &end);
    const char *value = def ? def : "";
    size_t len;

    if (line) {
        value = strchr(line, '=') + 1;
        len = strcspn(value, "\r\n");
    } else {
        len = strlen(value);
    }
    if (len > (size_t)size - 1)
        len = size - 1;
    memcpy(buf, value, len);
    buf[len] = '\0';
    free(text);
    free(path);
    return (int)len;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    char *path, *end, *rest, *text = read_ini(file, &path);
    char *line = find_key(text, app, key, &end);
    FILE *f = fopen(path, "wb");

    if (f) {
        if (line) {
            /* Only the value after the key's '=' is replaced. */
            end = strchr(line, '=') + 1;
            rest = end + strcspn(end, "\r\n");
            fwrite(text, 1, end - text, f);
            fprintf(f, "%s", value);
        } else {
            /* The key goes at the section's end, or a new section at the file's end. */
            rest = end ? end : text + strlen(text);
            fwrite(text, 1, rest - text, f);
            if (rest > text && rest[-1] != '\n')
                fputc('\n', f);
            if (!end)
                fprintf(f, "[%s]\n", app);
            fprintf(f, "%s=%s\n", key, value);
        }
        fputs(rest, f);
        fclose(f);
    }
    free(text);
    free(path);
    return f != NULL;
}
