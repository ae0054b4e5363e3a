/* Stand-in for the KERNEL32 profile calls (GetPrivateProfileString, GetPrivateProfileInt,
 * WritePrivateProfileString) that Utilities.DataHelpers declares, which Mono does not have.
 * Built as libprofile.so; Sales.exe.config maps KERNEL32.DLL to it. Strings arrive as UTF-8,
 * paths with '\', which is read as '/'. Section and key names ignore case (ASCII). */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The file's text, NUL-terminated, or NULL when it cannot be read. */
static char *read_file(const char *name, char *path, size_t size)
{
    snprintf(path, size, "%s", name);
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
    FILE *f = fopen(path, "rb");
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    long length = ftell(f);
    fseek(f, 0, SEEK_SET);
    char *text = malloc(length + 1);
    length = (long)fread(text, 1, length, f);
    text[length] = '\0';
    fclose(f);
    return text;
}

/* Trims blanks (and a CR) from both ends of [*start, *end). */
static void trim(const char **start, const char **end)
{
    while (*start < *end && isspace((unsigned char)**start)) (*start)++;
    while (*end > *start && isspace((unsigned char)(*end)[-1])) (*end)--;
}

static int same_name(const char *start, const char *end, const char *name)
{
    return strlen(name) == (size_t)(end - start) && strncasecmp(start, name, end - start) == 0;
}

/* Finds the key in the section. On return *section_end is where the section's last non-blank
 * line ends (NULL when there is no such section); the result is the key's line, or NULL. */
static const char *find_key(const char *text, const char *section, const char *key,
                            const char **section_end, const char **value, const char **value_end)
{
    int inside = 0;
    *section_end = NULL;
    for (const char *line = text; *line; ) {
        const char *next = strchr(line, '\n');
        next = next ? next + 1 : line + strlen(line);
        const char *start = line, *end = next;
        trim(&start, &end);
        if (start < end && *start == '[') {
            const char *close = memchr(start, ']', end - start);
            const char *name = start + 1, *name_end = close ? close : end;
            trim(&name, &name_end);
            inside = same_name(name, name_end, section);
            if (inside) *section_end = next;
        } else if (inside && start < end && *start != ';') {
            *section_end = next;
            const char *equals = memchr(start, '=', end - start);
            const char *name_end = equals ? equals : end;
            trim(&start, &name_end);
            if (equals && same_name(start, name_end, key)) {
                *value = equals + 1;
                *value_end = end;
                trim(value, value_end);
                return line;
            }
        }
        line = next;
    }
    return NULL;
}

/* Copies the value (or the default) into the buffer, replacing what it held; returns its length. */
int GetPrivateProfileString(const char *section, const char *key, const char *def,
                            char *buffer, int size, const char *file)
{
    char path[4096];
    const char *value = def ? def : "", *value_end = value + strlen(value), *section_end;
    if (size <= 0) return 0;
    char *text = read_file(file, path, sizeof path);
    if (text && section && key)
        find_key(text, section, key, &section_end, &value, &value_end);
    int length = (int)(value_end - value);
    if (length > size - 1) {
        length = size - 1;
        while (length > 0 && ((unsigned char)value[length] & 0xC0) == 0x80) length--;
    }
    memcpy(buffer, value, length);
    buffer[length] = '\0';
    free(text);
    return length;
}

/* The signed integer the value starts with; the default when the key is missing or empty. */
int GetPrivateProfileInt(const char *section, const char *key, int def, const char *file)
{
    char buffer[256];
    if (GetPrivateProfileString(section, key, "", buffer, sizeof buffer, file) == 0) return def;
    return (int)strtol(buffer, NULL, 10);
}

/* Sets key=value in the section, creating the file, the section and the key as needed. */
int WritePrivateProfileString(const char *section, const char *key, const char *value, const char *file)
{
    char path[4096];
    if (!section || !key || !value) return 0;
    char *text = read_file(file, path, sizeof path);
    const char *section_end = NULL, *found = NULL, *found_value, *found_end;
    if (text) found = find_key(text, section, key, &section_end, &found_value, &found_end);
    else text = calloc(1, 1);
    FILE *f = fopen(path, "wb");
    if (!f) { free(text); return 0; }
    if (found) {
        const char *line_end = strchr(found, '\n');
        line_end = line_end ? line_end + 1 : found + strlen(found);
        fwrite(text, 1, found - text, f);
        fprintf(f, "%s=%s\r\n", key, value);
        fputs(line_end, f);
    } else if (section_end) {
        fwrite(text, 1, section_end - text, f);
        if (section_end > text && section_end[-1] != '\n') fputs("\r\n", f);
        fprintf(f, "%s=%s\r\n", key, value);
        fputs(section_end, f);
    } else {
        size_t length = strlen(text);
        fputs(text, f);
        if (length > 0 && text[length - 1] != '\n') fputs("\r\n", f);
        fprintf(f, "[%s]\r\n%s=%s\r\n", section, key, value);
    }
    free(text);
    return fclose(f) == 0;
}
