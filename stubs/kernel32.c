/* Stands in for KERNEL32.DLL: the three INI-file functions that IniFile (src/App/m_general.vb) declares,
 * GetPrivateProfileString, GetPrivateProfileInt and WritePrivateProfileString.
 * Mono hands the strings over as UTF-8 (Declare Auto), and the file is kept as UTF-8 text.
 * Files hold "[SECTION]" lines and "KEY=value" lines; section and key names match without regard to
 * ASCII case; values are read with the spaces around them trimmed. Windows paths ("dir\FILE.INI")
 * are read with their backslashes as slashes. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The file name with '\' turned into '/'; the caller frees it. */
static char *unix_path(const char *file)
{
    char *p = strdup(file), *c;
    for (c = p; *c; c++)
        if (*c == '\\') *c = '/';
    return p;
}

/* The whole file as a 0-terminated buffer, or NULL when it cannot be read. */
static char *read_file(const char *file, long *len)
{
    char *path = unix_path(file), *buf;
    FILE *f = fopen(path, "rb");
    free(path);
    if (!f) return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* Bounds of the text s..e with spaces and tabs cut from both ends. */
static void trim(const char **s, const char **e)
{
    while (*s < *e && (**s == ' ' || **s == '\t')) (*s)++;
    while (*e > *s && ((*e)[-1] == ' ' || (*e)[-1] == '\t' || (*e)[-1] == '\r')) (*e)--;
}

/* Does the text s..e equal name, ignoring case? */
static int same(const char *s, const char *e, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

/* Where a key lies in the file buffer. */
struct found {
    const char *line, *line_end;   /* the key's line (without its line break), or NULL */
    const char *value, *value_end; /* its value, trimmed */
    const char *section_end;       /* just past the last non-blank line of the section, or NULL */
};

static void find_key(const char *buf, const char *section, const char *key, struct found *f)
{
    const char *p = buf, *eol, *next, *s, *e, *eq;
    int in_section = 0;
    memset(f, 0, sizeof *f);
    while (*p) {
        eol = strchr(p, '\n');
        next = eol ? eol + 1 : p + strlen(p);
        if (!eol) eol = next;
        s = p; e = eol;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *close = memchr(s, ']', e - s);
            if (in_section) break;
            if (close) {
                s++; e = close;
                trim(&s, &e);
                in_section = same(s, e, section);
                if (in_section) f->section_end = next;
            }
        } else if (in_section && s < e) {
            f->section_end = next;
            eq = memchr(s, '=', e - s);
            if (*s != ';' && eq && !f->line) {
                const char *ks = s, *ke = eq;
                trim(&ks, &ke);
                if (same(ks, ke, key)) {
                    f->line = p;
                    f->line_end = (eol > p && eol[-1] == '\r') ? eol - 1 : eol;
                    f->value = eq + 1; f->value_end = e;
                    trim(&f->value, &f->value_end);
                }
            }
        }
        p = next;
    }
}

int GetPrivateProfileString(const char *section, const char *key, const char *def,
                            char *out, int size, const char *file)
{
    long len;
    char *buf;
    const char *s, *e;
    struct found f;
    int n;

    if (!out || size <= 0) return 0;
    if (!def) def = "";
    s = def; e = def + strlen(def);
    buf = (section && key && file) ? read_file(file, &len) : NULL;
    if (buf) {
        find_key(buf, section, key, &f);
        if (f.line) { s = f.value; e = f.value_end; }
    }
    n = (int)(e - s);
    if (n > size - 1) {
        n = size - 1;
        while (n > 0 && ((unsigned char)s[n] & 0xC0) == 0x80) n--; /* no half UTF-8 character */
    }
    memcpy(out, s, n);
    out[n] = 0;
    free(buf);
    return n; /* the bytes copied, without the terminating 0 */
}

int GetPrivateProfileInt(const char *section, const char *key, int def, const char *file)
{
    char value[64];
    GetPrivateProfileString(section, key, "", value, sizeof value, file);
    if (!value[0]) return def;
    return (int)strtol(value, NULL, 10); /* leading spaces and a sign allowed; not a number gives 0 */
}

/* Sets KEY=value in [SECTION], creating the file or the section when missing. Returns nonzero on
 * success. (Win32's NULL value or key, deleting, is not used by the program.) */
int WritePrivateProfileString(const char *section, const char *key, const char *value, const char *file)
{
    long len = 0;
    char *buf, *path;
    const char *cut, *rest, *nl;
    FILE *out;
    struct found f;

    if (!section || !key || !value || !file) return 0;
    buf = read_file(file, &len);
    if (!buf) buf = calloc(1, 1);
    find_key(buf, section, key, &f);
    nl = (strchr(buf, '\n') && !strstr(buf, "\r\n")) ? "\n" : "\r\n"; /* new lines end like the file's */

    if (f.line) {                /* replace the key's line */
        cut = f.line;
        rest = f.line_end;
    } else if (f.section_end) {  /* add the key at the end of its section */
        cut = rest = f.section_end;
    } else {                     /* add the section at the end of the file */
        cut = rest = buf + len;
    }

    path = unix_path(file);
    out = fopen(path, "wb");
    free(path);
    if (!out) { free(buf); return 0; }
    fwrite(buf, 1, cut - buf, out);
    if (!f.line && cut > buf && cut[-1] != '\n') fputs(nl, out);
    if (!f.line && !f.section_end) fprintf(out, "[%s]%s", section, nl);
    fprintf(out, "%s=%s", key, value);
    if (!f.line) fputs(nl, out);
    fputs(rest, out);
    fclose(out);
    free(buf);
    return 1;
}
