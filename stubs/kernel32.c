/*
 * Stand-in for Windows' kernel32.dll, with only the two profile-string functions that the
 * current version declares: GetPrivateProfileStringA and WritePrivateProfileStringA, which
 * keep settings.ini. It is native code because a Declare statement can only reach a native
 * library; App.config's dllmap points Mono's kernel32.dll here.
 *
 * A Windows file name such as C:\Users\<name>\AppData\Local\...\settings.ini is read with its
 * backslashes as slashes, relative to the working directory, as Mono maps it under
 * MONO_IOMAP=all. Like Windows, these functions create no folder.
 */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static FILE *open_profile(const char *file, const char *mode)
{
    char *path = strdup(file), *c;
    FILE *f;
    for (c = path; *c; c++)
        if (*c == '\\')
            *c = '/';
    f = fopen(path, mode);
    free(path);
    return f;
}

/* The whole file as a string, or an empty one when the file cannot be read. */
static char *read_profile(const char *file)
{
    FILE *f = open_profile(file, "rb");
    char *text;
    long n = 0;
    if (f && fseek(f, 0, SEEK_END) == 0)
        n = ftell(f);
    text = malloc(n + 1);
    if (f) {
        rewind(f);
        n = (long)fread(text, 1, n, f);
        fclose(f);
    }
    text[n] = 0;
    return text;
}

static void trim(const char **s, const char **e)
{
    while (*s < *e && isspace((unsigned char)**s))
        (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1]))
        (*e)--;
}

/* Names of sections and keys are compared without regard to case, as Windows does. */
static int same_name(const char *s, const char *e, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

struct place {
    const char *line, *line_end;   /* the key's line, without its line break */
    const char *value, *value_end; /* its value, trimmed */
    const char *insert;            /* where a new key of the section goes, or NULL */
};

/* Finds the key in the section. Returns 2 when found, 1 when only the section is, else 0. */
static int find_key(const char *text, const char *section, const char *key, struct place *at)
{
    const char *line = text, *next, *s, *e, *eq;
    int in_section = 0;
    at->insert = NULL;
    for (; *line; line = next) {
        next = strchr(line, '\n');
        next = next ? next + 1 : line + strlen(line);
        s = line;
        e = next;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *close = e;
            while (close > s && close[-1] != ']')
                close--;
            if (close > s) {
                const char *name = s + 1, *name_end = close - 1;
                trim(&name, &name_end);
                in_section = same_name(name, name_end, section);
                if (in_section)
                    at->insert = next;
                continue;
            }
        }
        if (!in_section || s == e)
            continue;
        at->insert = next;
        eq = memchr(s, '=', e - s);
        if (!eq)
            continue;
        e = eq;
        trim(&s, &e);
        if (same_name(s, e, key)) {
            at->line = line;
            at->line_end = next > line && next[-1] == '\n' ? next - 1 : next;
            if (at->line_end > line && at->line_end[-1] == '\r')
                at->line_end--;
            at->value = eq + 1;
            at->value_end = at->line_end;
            trim(&at->value, &at->value_end);
            return 2;
        }
    }
    return at->insert ? 1 : 0;
}

/* Copies the key's value, or lpDefault when the key is missing, and returns its length. */
int GetPrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpDefault,
                             char *lpReturnedString, int nSize, const char *lpFileName)
{
    char *text;
    struct place at;
    const char *value = lpDefault ? lpDefault : "", *value_end = value + strlen(value);
    size_t n;
    if (nSize <= 0)
        return 0;
    text = read_profile(lpFileName);
    if (find_key(text, lpAppName, lpKeyName, &at) == 2) {
        value = at.value;
        value_end = at.value_end;
    }
    n = value_end - value;
    if (n > (size_t)nSize - 1)
        n = nSize - 1;
    memcpy(lpReturnedString, value, n);
    lpReturnedString[n] = 0;
    free(text);
    return (int)n;
}

/* Replaces the key's value, or adds the key, the section or the file. Returns 0 on failure. */
int WritePrivateProfileStringA(const char *lpAppName, const char *lpKeyName, const char *lpString,
                               const char *lpFileName)
{
    char *text = read_profile(lpFileName);
    struct place at;
    const char *head_end, *tail;
    FILE *f;
    int found = find_key(text, lpAppName, lpKeyName, &at), ok;
    if (found == 2) {
        head_end = at.line;
        tail = at.line_end;
    } else {
        head_end = tail = found ? at.insert : text + strlen(text);
    }
    f = open_profile(lpFileName, "wb");
    if (!f) {
        free(text);
        return 0;
    }
    fwrite(text, 1, head_end - text, f);
    if (head_end > text && head_end[-1] != '\n')
        fputs("\r\n", f);
    if (!found)
        fprintf(f, "[%s]\r\n", lpAppName);
    fprintf(f, "%s=%s", lpKeyName, lpString);
    if (found != 2)
        fputs("\r\n", f);
    fputs(tail, f);
    ok = fclose(f) == 0;
    free(text);
    return ok;
}
