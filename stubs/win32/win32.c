/*
 * Stand-in for the Windows API calls that 020 declares and Mono lacks (kernel32 profile strings,
 * imagehlp MakeSureDirectoryPathExists, user32 ShowWindow/ShowWindowAsync/DestroyIcon, winspool raw
 * printing).
 * The program's App.config maps those DLL names here with Mono dllmap entries.
 * Paths arrive in Windows form: backslashes become slashes and a drive letter is dropped, as
 * MONO_IOMAP=all does for the managed side. A printer is a device: a raw print job is appended to
 * the file <PRINTER_SPOOL_DIR or /tmp>/<printer name>.prn.
 */
#include <ctype.h>
#include <dlfcn.h>
#include <errno.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

static char *unix_path(const char *path)
{
    char *p;
    if (path[0] && path[1] == ':')
        path += 2;
    p = strdup(path);
    for (char *c = p; *c; c++)
        if (*c == '\\')
            *c = '/';
    return p;
}

static char *read_file(const char *path, long *len)
{
    FILE *f = fopen(path, "rb");
    char *buf;
    *len = 0;
    if (!f)
        return NULL;
    fseek(f, 0, SEEK_END);
    *len = ftell(f);
    fseek(f, 0, SEEK_SET);
    buf = malloc(*len + 1);
    *len = (long)fread(buf, 1, *len, f);
    buf[*len] = 0;
    fclose(f);
    return buf;
}

/* Points start/end at the line's text without surrounding blanks (and without its CR). */
static void trim(const char **start, const char **end)
{
    while (*start < *end && isspace((unsigned char)**start))
        (*start)++;
    while (*end > *start && isspace((unsigned char)(*end)[-1]))
        (*end)--;
}

static int same(const char *s, const char *e, const char *name)
{
    size_t n = strlen(name);
    return (size_t)(e - s) == n && strncasecmp(s, name, n) == 0;
}

/*
 * Finds key in section. Returns the offset of the key's line (or -1) and sets value_s and value_e
 * to its value; *section_end is the offset just after the section's last non-blank line
 * (-1 when the section is missing).
 */
static long find_key(const char *text, const char *section, const char *key,
                     const char **value_s, const char **value_e, long *section_end)
{
    const char *line = text;
    int in_section = 0;
    *section_end = -1;
    while (*line) {
        const char *nl = strchr(line, '\n');
        const char *next = nl ? nl + 1 : line + strlen(line);
        const char *s = line, *e = nl ? nl : next;
        trim(&s, &e);
        if (s < e && *s == '[') {
            const char *close = memchr(s, ']', e - s);
            const char *ns = s + 1, *ne = close ? close : e;
            trim(&ns, &ne);
            in_section = same(ns, ne, section);
            if (in_section)
                *section_end = next - text;
        } else if (in_section && s < e) {
            const char *eq = memchr(s, '=', e - s);
            *section_end = next - text;
            if (eq) {
                const char *ks = s, *ke = eq;
                trim(&ks, &ke);
                if (same(ks, ke, key)) {
                    *value_s = eq + 1;
                    *value_e = e;
                    trim(value_s, value_e);
                    return line - text;
                }
            }
        }
        line = next;
    }
    return -1;
}

static unsigned copy_out(const char *s, size_t n, char *out, unsigned size)
{
    if (size == 0)
        return 0;
    if (n > size - 1)
        n = size - 1;
    memcpy(out, s, n);
    out[n] = 0;
    return (unsigned)n;
}

unsigned GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                                  char *out, unsigned size, const char *file)
{
    char *path = unix_path(file ? file : "");
    long len, section_end;
    char *text = read_file(path, &len);
    const char *vs, *ve;
    unsigned n;
    free(path);
    if (text && app && key && find_key(text, app, key, &vs, &ve, &section_end) >= 0) {
        if (ve - vs >= 2 && (*vs == '"' || *vs == '\'') && ve[-1] == *vs) {
            vs++;
            ve--;
        }
        n = copy_out(vs, ve - vs, out, size);
    } else {
        const char *ds = def ? def : "", *de = ds + strlen(ds);
        while (de > ds && de[-1] == ' ')
            de--;
        n = copy_out(ds, de - ds, out, size);
    }
    free(text);
    return n;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    char *path = unix_path(file ? file : "");
    long len, section_end, at;
    char *text = read_file(path, &len);
    const char *vs, *ve, *eol;
    FILE *f;
    if (!app || !key || !value) {
        free(path);
        free(text);
        return 0;
    }
    if (!text)
        text = calloc(1, 1);
    eol = strstr(text, "\r\n") || !*text ? "\r\n" : "\n";
    f = fopen(path, "wb");
    free(path);
    if (!f) {
        free(text);
        return 0;
    }
    at = find_key(text, app, key, &vs, &ve, &section_end);
    if (at >= 0) {
        /* Replace the whole value, keeping the line's end. */
        const char *line_end = ve;
        while (*line_end && *line_end != '\r' && *line_end != '\n')
            line_end++;
        fwrite(text, 1, at, f);
        fprintf(f, "%s=%s", key, value);
        fputs(line_end, f);
    } else if (section_end >= 0) {
        fwrite(text, 1, section_end, f);
        if (section_end > 0 && text[section_end - 1] != '\n')
            fputs(eol, f);
        fprintf(f, "%s=%s%s", key, value, eol);
        fputs(text + section_end, f);
    } else {
        fputs(text, f);
        if (len > 0 && text[len - 1] != '\n')
            fputs(eol, f);
        fprintf(f, "[%s]%s%s=%s%s", app, eol, key, value, eol);
    }
    free(text);
    return fclose(f) == 0;
}

/* Creates every folder of the path up to its last separator; the rest is a file name. Returns
 * a Long, as 020 declares it. */
long MakeSureDirectoryPathExists(const char *dir_path)
{
    char *path = unix_path(dir_path ? dir_path : "");
    char *last = strrchr(path, '/');
    int ok = 1;
    if (last) {
        last[1] = 0;
        for (char *c = path + 1; *c; c++) {
            if (*c != '/')
                continue;
            *c = 0;
            if (mkdir(path, 0777) != 0 && errno != EEXIST)
                ok = 0;
            *c = '/';
        }
    }
    free(path);
    return ok;
}

/*
 * Mono's WinForms window handles are X11 windows (a form's handle is the client window inside its
 * frame). SW_HIDE (0) unmaps the top-level window; any other command maps the window with every
 * window above it and raises the top one. Without libX11 or a display the call fails, as for a bad
 * handle.
 */
typedef int (*x_query_tree)(void *, unsigned long, unsigned long *, unsigned long *, unsigned long **,
                            unsigned *);

int ShowWindow(void *hwnd, int cmd)
{
    static void *x11;
    void *(*open_display)(const char *);
    int (*map)(void *, unsigned long), (*unmap)(void *, unsigned long), (*raise)(void *, unsigned long);
    int (*x_free)(void *), (*flush)(void *), (*close_display)(void *);
    x_query_tree query_tree;
    unsigned long window = (unsigned long)(uintptr_t)hwnd, root, parent, *children;
    unsigned count;
    void *display;
    if (!x11)
        x11 = dlopen("libX11.so.6", RTLD_LAZY);
    if (!x11 || !window)
        return 0;
    open_display = (void *(*)(const char *))dlsym(x11, "XOpenDisplay");
    map = (int (*)(void *, unsigned long))dlsym(x11, "XMapWindow");
    unmap = (int (*)(void *, unsigned long))dlsym(x11, "XUnmapWindow");
    raise = (int (*)(void *, unsigned long))dlsym(x11, "XRaiseWindow");
    query_tree = (x_query_tree)dlsym(x11, "XQueryTree");
    x_free = (int (*)(void *))dlsym(x11, "XFree");
    flush = (int (*)(void *))dlsym(x11, "XFlush");
    close_display = (int (*)(void *))dlsym(x11, "XCloseDisplay");
    display = open_display(NULL);
    if (!display)
        return 0;
    for (;;) {
        if (!query_tree(display, window, &root, &parent, &children, &count)) {
            close_display(display);
            return 0;
        }
        if (children)
            x_free(children);
        if (cmd != 0)
            map(display, window);
        if (parent == root)
            break;
        window = parent;
    }
    if (cmd == 0)
        unmap(display, window);
    else
        raise(display, window);
    flush(display);
    close_display(display);
    return 1;
}

int ShowWindowAsync(void *hwnd, int cmd)
{
    return ShowWindow(hwnd, cmd);
}

/* Mono's Bitmap.GetHicon gives a libgdiplus image, not a Windows icon; it is left alone. */
int DestroyIcon(void *icon)
{
    return icon != NULL;
}

/* winspool: the W functions take UTF-16 strings. */
static char *utf8(const uint16_t *w)
{
    size_t n = 0, i = 0;
    char *s;
    while (w && w[n])
        n++;
    s = malloc(n * 3 + 1);
    for (size_t k = 0; k < n; k++) {
        unsigned c = w[k];
        if (c < 0x80) {
            s[i++] = (char)c;
        } else if (c < 0x800) {
            s[i++] = (char)(0xC0 | c >> 6);
            s[i++] = (char)(0x80 | (c & 0x3F));
        } else {
            s[i++] = (char)(0xE0 | c >> 12);
            s[i++] = (char)(0x80 | ((c >> 6) & 0x3F));
            s[i++] = (char)(0x80 | (c & 0x3F));
        }
    }
    s[i] = 0;
    return s;
}

typedef struct {
    char *file;
    FILE *job;
} printer;

int OpenPrinterW(const uint16_t *name, printer **handle, void *defaults)
{
    const char *dir = getenv("PRINTER_SPOOL_DIR");
    char *n = utf8(name);
    printer *p;
    (void)defaults;
    if (!handle || !*n) {
        free(n);
        return 0;
    }
    for (char *c = n; *c; c++)
        if (*c == '/' || *c == '\\')
            *c = '_';
    p = calloc(1, sizeof *p);
    p->file = malloc(strlen(dir ? dir : "/tmp") + strlen(n) + 6);
    sprintf(p->file, "%s/%s.prn", dir ? dir : "/tmp", n);
    free(n);
    *handle = p;
    return 1;
}

int StartDocPrinterW(printer *p, int level, void *doc_info)
{
    (void)level;
    (void)doc_info;
    if (!p || p->job)
        return 0;
    p->job = fopen(p->file, "ab");
    return p->job != NULL;
}

int StartPagePrinter(printer *p)
{
    return p && p->job;
}

int WritePrinter(printer *p, const void *buffer, int length, int *written)
{
    size_t n;
    if (!p || !p->job || length < 0)
        return 0;
    n = fwrite(buffer, 1, (size_t)length, p->job);
    if (written)
        *written = (int)n;
    return n == (size_t)length;
}

int EndPagePrinter(printer *p)
{
    return p && p->job && fflush(p->job) == 0;
}

int EndDocPrinter(printer *p)
{
    int ok;
    if (!p || !p->job)
        return 0;
    ok = fclose(p->job) == 0;
    p->job = NULL;
    return ok;
}

int ClosePrinter(printer *p)
{
    if (!p)
        return 0;
    if (p->job)
        fclose(p->job);
    free(p->file);
    free(p);
    return 1;
}
