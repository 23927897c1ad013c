/* Stand-in for the two profile-string functions of Windows' kernel32.dll that myini declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA), so that myini runs unchanged under Mono.
 * Built as libkernel32.so next to the program. Sections and keys are matched without regard to case;
 * text is passed through as the bytes Mono hands over (UTF-8).
 * Mono passes myini's ByVal strings as VB by-reference buffers and, on return, decodes as many bytes
 * of each as the string had characters; with Chinese text that cuts a UTF-8 sequence apart. The
 * input buffers, which myini does not read back, are therefore blanked before returning. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

static void blank(char *s)
{
    if (s) for (; *s; s++) *s = ' ';
}

/* The program writes Windows paths; backslashes become slashes here. */
static FILE *open_path(const char *path, const char *mode)
{
    char buf[4096], *p;
    FILE *f;
    snprintf(buf, sizeof buf, "%s", path);
    for (p = buf; *p; p++) if (*p == '\\') *p = '/';
    f = fopen(buf, mode);
    return f;
}

static char *read_all(const char *path)
{
    FILE *f = open_path(path, "rb");
    long n;
    char *buf;
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    n = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(n + 1);
    n = (long)fread(buf, 1, n, f);
    buf[n] = 0;
    fclose(f);
    return buf;
}

/* Finds key in section: on success *vs/*ve bound the value, *ls/*le the whole line. Returns 1 when found.
 * *send is where the section ends (where a new key goes), or NULL when the section is absent. */
static int find_key(char *text, const char *section, const char *key, char **vs, char **ve,
                    char **ls, char **le, char **send)
{
    char *p = text, *line_end, line[4096];
    int in = 0;
    *send = NULL;
    while (p && *p) {
        size_t len;
        char *t;
        line_end = strchr(p, '\n');
        len = line_end ? (size_t)(line_end - p) : strlen(p);
        if (len >= sizeof line) len = sizeof line - 1;
        memcpy(line, p, len);
        line[len] = 0;
        t = trim(line);
        if (*t == '[') {
            char *close = strchr(t, ']');
            if (close) *close = 0;
            if (in) return 0;
            in = strcasecmp(trim(t + 1), section) == 0;
            if (in) *send = line_end ? line_end + 1 : p + len;
        } else if (in && *t) {
            char *eq = strchr(t, '=');
            *send = line_end ? line_end + 1 : p + strlen(p);
            if (eq) {
                *eq = 0;
                if (strcasecmp(trim(t), key) == 0) {
                    char *raw_eq = strchr(p, '=');
                    *vs = raw_eq + 1;
                    *ve = line_end ? line_end : p + strlen(p);
                    while (*ve > *vs && isspace((unsigned char)(*ve)[-1])) (*ve)--;
                    while (*vs < *ve && isspace((unsigned char)**vs)) (*vs)++;
                    *ls = p;
                    *le = line_end ? line_end + 1 : p + strlen(p);
                    return 1;
                }
            }
        }
        p = line_end ? line_end + 1 : NULL;
    }
    return 0;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *out, int size, const char *path)
{
    char *text, *vs, *ve, *ls, *le, *send;
    const char *src = def ? def : "";
    size_t n;
    if (!out || size <= 0) return 0;
    text = path && section && key ? read_all(path) : NULL;
    if (text && find_key(text, section, key, &vs, &ve, &ls, &le, &send)) {
        *ve = 0;
        src = vs;
    }
    n = strlen(src);
    if (n > (size_t)size - 1) n = size - 1;
    memcpy(out, src, n);
    out[n] = 0;
    free(text);
    blank((char *)section); blank((char *)key); blank((char *)def); blank((char *)path);
    return (int)n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *path)
{
    char *text, *vs, *ve, *ls, *le, *send;
    FILE *f;
    if (!section || !path) return 0;
    text = read_all(path);
    if (!text) text = calloc(1, 1);
    f = open_path(path, "wb");
    if (!f) { free(text); return 0; }
    if (key && find_key(text, section, key, &vs, &ve, &ls, &le, &send)) {
        fwrite(text, 1, ls - text, f);
        if (value) fprintf(f, "%s=%s\n", key, value);
        fputs(le, f);
    } else if (key && value) {
        find_key(text, section, key, &vs, &ve, &ls, &le, &send);
        if (send) {
            fwrite(text, 1, send - text, f);
            if (send > text && send[-1] != '\n') fputc('\n', f);
            fprintf(f, "%s=%s\n", key, value);
            fputs(send, f);
        } else {
            fputs(text, f);
            if (*text && text[strlen(text) - 1] != '\n') fputc('\n', f);
            fprintf(f, "[%s]\n%s=%s\n", section, key, value);
        }
    } else {
        fputs(text, f);
    }
    fclose(f);
    free(text);
    blank((char *)section); blank((char *)key); blank((char *)value); blank((char *)path);
    return 1;
}
