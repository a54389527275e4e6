/* Stand-in for Windows' INI-file functions in KERNEL32.DLL (GetPrivateProfileStringA and
 * WritePrivateProfileStringA), which are not to be had here. src/IYHer.vbproj builds it with gcc and
 * src/App.config maps KERNEL32.DLL to it. As on Windows, section and key names match regardless of case
 * and a backslash in a path is a path separator. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static FILE *open_file(const char *path, const char *mode)
{
    char *unix_path = strdup(path), *c;
    FILE *f;
    for (c = unix_path; *c; c++)
        if (*c == '\\')
            *c = '/';
    f = fopen(unix_path, mode);
    free(unix_path);
    return f;
}

/* The whole file, NUL-terminated, or NULL when it can't be read. */
static char *read_file(const char *path)
{
    FILE *f = open_file(path, "rb");
    char *text;
    long len;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    len = ftell(f);
    fseek(f, 0, SEEK_SET);
    text = malloc(len + 1);
    text[fread(text, 1, len, f)] = '\0';
    fclose(f);
    return text;
}

static void trim(const char **start, const char **end)
{
    while (*start < *end && strchr(" \t\r", **start))
        (*start)++;
    while (*end > *start && strchr(" \t\r", (*end)[-1]))
        (*end)--;
}

static int same_name(const char *start, const char *end, const char *name)
{
    trim(&start, &end);
    return (size_t)(end - start) == strlen(name) && strncasecmp(start, name, end - start) == 0;
}

/* Where key's value stands in [section] of text (value, value_end), else NULL; and where a new key of
 * the section goes (after its last non-blank line: section_end), else NULL when there is no section. */
static void find(const char *text, const char *section, const char *key,
                 const char **value, const char **value_end, const char **section_end)
{
    const char *line = text;
    int in_section = 0;
    *value = *value_end = *section_end = NULL;
    while (*line) {
        const char *eol = strchr(line, '\n');
        const char *next = eol ? eol + 1 : line + strlen(line);
        const char *start = line, *end = eol ? eol : next;
        trim(&start, &end);
        if (start < end && *start == '[') {
            const char *close = memchr(start, ']', end - start);
            in_section = close && same_name(start + 1, close, section);
        } else if (in_section) {
            const char *eq = memchr(start, '=', end - start);
            if (eq && same_name(start, eq, key)) {
                *value = eq + 1;
                *value_end = end;
                trim(value, value_end);
                return;
            }
        }
        if (in_section && start < end)
            *section_end = next;
        line = next;
    }
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *buffer, int size, const char *file)
{
    char *text = read_file(file);
    const char *value = def ? def : "", *value_end = value + strlen(value);
    const char *found, *found_end, *section_end;
    int len = 0;
    if (text) {
        find(text, section, key, &found, &found_end, &section_end);
        if (found) {
            value = found;
            value_end = found_end;
        }
    }
    if (size > 0) {
        len = value_end - value < size - 1 ? (int)(value_end - value) : size - 1;
        memcpy(buffer, value, len);
        buffer[len] = '\0';
    }
    free(text);
    return len;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char *text = read_file(file);
    const char *found, *found_end, *section_end, *cut, *resume;
    FILE *f;
    if (!text)
        text = strdup("");
    find(text, section, key, &found, &found_end, &section_end);
    cut = resume = section_end ? section_end : text + strlen(text);
    if (found) {
        cut = found;
        resume = found_end;
    }
    f = open_file(file, "wb");
    if (!f) {
        free(text);
        return 0;
    }
    fwrite(text, 1, cut - text, f);
    if (found) {
        fputs(value, f);
    } else {
        if (cut > text && cut[-1] != '\n')
            fputs("\r\n", f);
        if (!section_end)
            fprintf(f, "[%s]\r\n", section);
        fprintf(f, "%s=%s\r\n", key, value);
    }
    fputs(resume, f);
    fclose(f);
    free(text);
    return 1;
}
