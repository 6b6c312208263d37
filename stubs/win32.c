/*
 * Stand-in for the Windows DLL functions that the program Declares (KERNEL32.DLL and user32),
 * for running it under Mono on Linux/X11. Not Windows: only the called functions.
 *   KERNEL32: GetPrivateProfileStringA, WritePrivateProfileStringA on real INI files
 *             (loaded through LD_PRELOAD, as Mono maps kernel32 to the process itself).
 *   user32:   GetForegroundWindow, GetWindowTextA, SetForegroundWindow, GetAsyncKeyState on X11
 *             (found as libuser32.so beside AutoPaste.exe). Window handles are X window ids.
 * Build: gcc -shared -fPIC -o libuser32.so win32.c -lX11
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>
#include <ctype.h>
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <X11/keysym.h>

/* ---------- INI files ---------- */

static char *unix_path(const char *p)
{
    char *s = strdup(p), *c;
    for (c = s; *c; c++)
        if (*c == '\\') *c = '/';
    return s;
}

static char *trim(char *s)
{
    char *e;
    while (*s == ' ' || *s == '\t') s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t' || e[-1] == '\r' || e[-1] == '\n')) e--;
    *e = 0;
    return s;
}

/* Reads the file into an array of lines (without line ends). */
static char **read_lines(const char *path, int *count)
{
    FILE *f = fopen(path, "rb");
    char **lines = NULL, buf[8192];
    int n = 0;
    *count = 0;
    if (!f) return NULL;
    while (fgets(buf, sizeof buf, f)) {
        size_t l = strlen(buf);
        while (l && (buf[l - 1] == '\n' || buf[l - 1] == '\r')) buf[--l] = 0;
        lines = realloc(lines, sizeof(char *) * (n + 1));
        lines[n++] = strdup(buf);
    }
    fclose(f);
    *count = n;
    return lines;
}

static void free_lines(char **lines, int n)
{
    int i;
    for (i = 0; i < n; i++) free(lines[i]);
    free(lines);
}

/* 1 when the line is "[section]" for this section (case ignored), 0 for another section, -1 else. */
static int section_of(const char *line, const char *section)
{
    char tmp[8192], *t, *end;
    strncpy(tmp, line, sizeof tmp - 1);
    tmp[sizeof tmp - 1] = 0;
    t = trim(tmp);
    if (*t != '[') return -1;
    end = strchr(t, ']');
    if (!end) return -1;
    *end = 0;
    return strcasecmp(trim(t + 1), section) == 0;
}

/* The value of "key=value" when the line holds this key (case ignored), else NULL. */
static char *value_of(const char *line, const char *key, char *tmp, size_t size)
{
    char *eq, *k;
    strncpy(tmp, line, size - 1);
    tmp[size - 1] = 0;
    eq = strchr(tmp, '=');
    if (!eq) return NULL;
    *eq = 0;
    k = trim(tmp);
    if (strcasecmp(k, key) != 0) return NULL;
    return trim(eq + 1);
}

/* Copies s (UTF-8) into buf, cutting at a character boundary when it doesn't fit. */
static int copy_out(const char *s, char *buf, int size)
{
    int l;
    if (!buf || size <= 0) return 0;
    l = (int)strlen(s);
    if (l > size - 1) {
        l = size - 1;
        while (l > 0 && ((unsigned char)s[l] & 0xC0) == 0x80) l--;
    }
    memcpy(buf, s, l);
    buf[l] = 0;
    return l;
}

/*
 * Mono hands a VB Declare's ByVal String over as a writable buffer and, on return, reads it back
 * as UTF-8 of as many bytes as the string has characters, which fails in the middle of a
 * multi-byte character. The input strings are the callers' own copies, unused after the call:
 * their non-ASCII bytes are blanked so that the read-back succeeds.
 */
static void release(const char *s)
{
    char *c;
    for (c = (char *)s; c && *c; c++)
        if ((unsigned char)*c >= 0x80) *c = '?';
}

static int get_string(const char *app, const char *key, const char *def,
                      char *buf, int size, const char *file);
static int write_string(const char *app, const char *key, const char *value, const char *file);

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *buf, int size, const char *file)
{
    int r = get_string(app, key, def, buf, size, file);
    release(app); release(key); release(def); release(file);
    return r;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    int r = write_string(app, key, value, file);
    release(app); release(key); release(value); release(file);
    return r;
}

static int get_string(const char *app, const char *key, const char *def,
                      char *buf, int size, const char *file)
{
    char *path, **lines, tmp[8192], *v;
    int n, i, in = 0, r = -1;
    if (!def) def = "";
    if (!app || !key || !file) return copy_out(def, buf, size);
    path = unix_path(file);
    lines = read_lines(path, &n);
    free(path);
    for (i = 0; i < n && r < 0; i++) {
        int s = section_of(lines[i], app);
        if (s >= 0) { in = s; continue; }
        if (in && (v = value_of(lines[i], key, tmp, sizeof tmp)) != NULL)
            r = copy_out(v, buf, size);
    }
    free_lines(lines, n);
    return r >= 0 ? r : copy_out(def, buf, size);
}

static int write_string(const char *app, const char *key, const char *value, const char *file)
{
    char *path, **lines, tmp[8192];
    int n, i, in = 0, sec_end = -1, found = -1;
    FILE *f;
    if (!app || !key || !file) return 0;
    path = unix_path(file);
    lines = read_lines(path, &n);
    for (i = 0; i < n; i++) {
        int s = section_of(lines[i], app);
        if (s >= 0) { in = s; if (s) sec_end = i + 1; continue; }
        if (in) {
            if (lines[i][0] && strspn(lines[i], " \t") != strlen(lines[i])) sec_end = i + 1;
            if (found < 0 && value_of(lines[i], key, tmp, sizeof tmp)) found = i;
        }
    }
    f = fopen(path, "wb");
    free(path);
    if (!f) { free_lines(lines, n); return 0; }
    for (i = 0; i < n; i++) {
        if (i == found) {
            if (value) fprintf(f, "%s=%s\r\n", key, value);   /* NULL value: key removed */
        } else {
            fprintf(f, "%s\r\n", lines[i]);
        }
        if (found < 0 && value && i + 1 == sec_end) fprintf(f, "%s=%s\r\n", key, value);
    }
    if (sec_end < 0 && value) fprintf(f, "[%s]\r\n%s=%s\r\n", app, key, value);
    fclose(f);
    free_lines(lines, n);
    return 1;
}

/* ---------- Windows on X11 ---------- */

static Display *dpy(void)
{
    static Display *d = NULL;
    if (!d) d = XOpenDisplay(NULL);
    return d;
}

/* The top-level window (child of the root) that holds the input focus. With no window manager
 * the focus is PointerRoot: keys go to the window under the pointer, and that one is returned. */
int64_t GetForegroundWindow(void)
{
    Display *d = dpy();
    Window w, root, parent, *children;
    unsigned int nc, mask;
    int revert, x, y;
    if (!d) return 0;
    XGetInputFocus(d, &w, &revert);
    if (w == PointerRoot)
        XQueryPointer(d, DefaultRootWindow(d), &root, &w, &x, &y, &x, &y, &mask);
    if (w == None || w == PointerRoot) return 0;
    for (;;) {
        if (!XQueryTree(d, w, &root, &parent, &children, &nc)) return 0;
        if (children) XFree(children);
        if (parent == root || parent == None) return (int64_t)w;
        w = parent;
    }
}

static int window_name(Display *d, Window w, char *buf, int size, int depth)
{
    char *name = NULL;
    Window root, parent, *children;
    unsigned int nc, i;
    int r = -1;
    if (XFetchName(d, w, &name) && name) {
        r = copy_out(name, buf, size);
        XFree(name);
        return r;
    }
    if (depth > 2 || !XQueryTree(d, w, &root, &parent, &children, &nc)) return -1;
    for (i = 0; i < nc && r < 0; i++) r = window_name(d, children[i], buf, size, depth + 1);
    if (children) XFree(children);
    return r;
}

int64_t GetWindowTextA(int64_t hwnd, char *buf, int64_t size)
{
    Display *d = dpy();
    int r;
    if (!d || !hwnd) return copy_out("", buf, (int)size);
    r = window_name(d, (Window)hwnd, buf, (int)size, 0);
    return r < 0 ? copy_out("", buf, (int)size) : r;
}

int64_t SetForegroundWindow(int64_t hwnd)
{
    Display *d = dpy();
    if (!d || !hwnd) return 0;
    XRaiseWindow(d, (Window)hwnd);
    XSetInputFocus(d, (Window)hwnd, RevertToParent, CurrentTime);
    XFlush(d);
    return 1;
}

static int keysym_down(Display *d, const char *keys, KeySym sym)
{
    KeyCode kc = XKeysymToKeycode(d, sym);
    return kc && (keys[kc / 8] & (1 << (kc % 8)));
}

/* High bit set while the key is down. Only virtual-key codes: Keys.ShiftKey, Keys.ControlKey,
 * Keys.Menu. Any other value, such as the modifier flag Keys.Alt (&H40000), gives 0, as on Windows. */
int16_t GetAsyncKeyState(int32_t vk)
{
    Display *d = dpy();
    char keys[32];
    KeySym a = 0, b = 0;
    if (!d) return 0;
    switch (vk) {
    case 0x10: a = XK_Shift_L; b = XK_Shift_R; break;          /* Keys.ShiftKey */
    case 0x11: a = XK_Control_L; b = XK_Control_R; break;      /* Keys.ControlKey */
    case 0x12: a = XK_Alt_L; b = XK_Alt_R; break;              /* Keys.Menu */
    default: return 0;
    }
    XQueryKeymap(d, keys);
    return (keysym_down(d, keys, a) || keysym_down(d, keys, b)) ? (int16_t)0x8000 : 0;
}
