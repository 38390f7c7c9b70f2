/* Stands in for the Windows host that CALTARIO expects, under Mono on Linux (README "stubs/"):
 * - drive-letter paths: preloaded (LD_PRELOAD), it puts any "X:\..." or "X:/..." path, also after the
 *   working folder that Mono puts before such a relative name, onto the folder $WINHOST_ROOT, finding
 *   each name there without regard to case, as Windows does;
 * - kernel32 GetPrivateProfileString(A), GetPrivateProfileIntA, WritePrivateProfileString(A) on INI files;
 * - unlha32 Unlha, UnlhaGetVersion, UnlhaGetRunning, UnlhaCheckArchive, handed on to jlha (jlha-utils);
 * - wininet InternetGetConnectedState, from this machine's network interfaces.
 * Each part's .config maps those DLL names here (<dllmap>). Built by start.sh and tests/run with gcc. */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <fnmatch.h>
#include <iconv.h>
#include <ifaddrs.h>
#include <limits.h>
#include <pthread.h>
#include <net/if.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <sys/statfs.h>
#include <sys/statvfs.h>
#include <sys/time.h>
#include <sys/wait.h>
#include <unistd.h>
#include <utime.h>

#define REAL(f) static __typeof__(f) *real; if (!real) real = (__typeof__(f) *)dlsym(RTLD_NEXT, #f)

/* ---- paths ---- */
/* Is name (up to '/' or '\\') in this machine's root folder? Its names are read once. */
static char top[16384] = "/";
static void read_top(void)
{
    REAL(opendir);
    DIR *d = real("/");
    struct dirent *e;
    size_t n = 1;
    while (d && (e = readdir(d)))
        if (n + strlen(e->d_name) + 2 < sizeof top) n += sprintf(top + n, "%s/", e->d_name);
    if (d) closedir(d);
}
static int at_top(const char *name)
{
    static pthread_once_t once = PTHREAD_ONCE_INIT;
    char key[NAME_MAX + 3];
    size_t k = strcspn(name, "/\\");
    pthread_once(&once, read_top);
    if (k > NAME_MAX) return 1;
    snprintf(key, sizeof key, "/%.*s/", (int)k, name);
    return strstr(top, key) != NULL;
}

static const char *drive_rest(const char *p, int *shared)
{
    if (!p) return NULL;
    if (((*p | 32) >= 'a' && (*p | 32) <= 'z') && p[1] == ':' && (p[2] == '\\' || p[2] == '/' || !p[2]))
        return p[2] ? p + 3 : p + 2;
    for (const char *q = p; (q = strchr(q, '/')); q++)
        if (((q[1] | 32) >= 'a' && (q[1] | 32) <= 'z') && q[2] == ':' && (q[3] == '\\' || q[3] == '/')) return q + 4;
    /* A backslash first names the root of the current drive; Mono (MONO_IOMAP) hands that on as "/x", and its
     * process code drops the drive of "C:\x" the same way: a rooted name that this machine's root lacks, or
     * (*shared: its first folder is in this machine's root too, as /tmp or a stray /CALTARIO) that this machine
     * lacks and the drive has, which map checks. */
    if (p[0] == '/' && p[1] && p[1] != '/' && getenv("WINHOST_ROOT")) {
        struct stat st;
        REAL(lstat);
        if (!at_top(p + 1)) return p + 1;
        if (real(p, &st) != 0) { *shared = 1; return p + 1; }
    }
    return NULL;
}

/* Maps p into out and returns out, or returns p itself when it names no drive. */
static const char *map(const char *p, char *out)
{
    int shared = 0;
    const char *r = drive_rest(p, &shared), *root = getenv("WINHOST_ROOT");
    if (!r || !root || !*root) return p;
    size_t n = strlen(root), top = n;
    if (n >= PATH_MAX) return p;
    memcpy(out, root, n + 1);
    int missing = 0;
    while (*r) {
        size_t k = strcspn(r, "\\/");
        if (k == 0 || (k == 1 && r[0] == '.')) { r++; continue; }
        if (k == 2 && r[0] == '.' && r[1] == '.') {
            while (n > top && out[n - 1] != '/') n--;
            if (n > top) n--;
            out[n] = 0; r += 2; continue;
        }
        if (n + 1 + k >= PATH_MAX) return p;
        out[n++] = '/';
        memcpy(out + n, r, k); out[n + k] = 0;
        struct stat st;
        REAL(lstat);
        if (!missing && real(out, &st) != 0) {
            REAL(opendir);
            out[n - 1] = 0;
            DIR *d = real(n - 1 ? out : "/");
            out[n - 1] = '/';
            struct dirent *e;
            missing = 1;
            while (d && (e = readdir(d)))
                if (strlen(e->d_name) == k && !strncasecmp(e->d_name, r, k)) { memcpy(out + n, e->d_name, k); missing = 0; break; }
            if (d) closedir(d);
        }
        n += k; r += k;
    }
    struct stat st;
    REAL(lstat);
    return shared && real(out, &st) != 0 ? p : out;
}

#define P1(ret, name, params, args) \
    ret name params { REAL(name); char b[PATH_MAX]; path = map(path, b); return real args; }
#define P2(ret, name, params, args) \
    ret name params { REAL(name); char b[PATH_MAX], c[PATH_MAX]; from = map(from, b); to = map(to, c); return real args; }
#define OPENMODE(flags) mode_t mode = 0; \
    if ((flags) & (O_CREAT | O_TMPFILE)) { va_list a; va_start(a, flags); mode = va_arg(a, int); va_end(a); }

int open(const char *path, int flags, ...) { OPENMODE(flags) REAL(open); char b[PATH_MAX]; return real(map(path, b), flags, mode); }
int open64(const char *path, int flags, ...) { OPENMODE(flags) REAL(open64); char b[PATH_MAX]; return real(map(path, b), flags, mode); }
int openat(int dir, const char *path, int flags, ...) { OPENMODE(flags) REAL(openat); char b[PATH_MAX]; return real(dir, map(path, b), flags, mode); }
int openat64(int dir, const char *path, int flags, ...) { OPENMODE(flags) REAL(openat64); char b[PATH_MAX]; return real(dir, map(path, b), flags, mode); }
int __open_2(const char *path, int flags);
P1(int, __open_2, (const char *path, int flags), (path, flags))
int __open64_2(const char *path, int flags);
P1(int, __open64_2, (const char *path, int flags), (path, flags))
P1(int, creat, (const char *path, mode_t m), (path, m))
P1(int, creat64, (const char *path, mode_t m), (path, m))
P1(FILE *, fopen, (const char *path, const char *m), (path, m))
P1(FILE *, fopen64, (const char *path, const char *m), (path, m))
P1(FILE *, freopen, (const char *path, const char *m, FILE *f), (path, m, f))
P1(int, stat64, (const char *path, struct stat64 *s), (path, s))
P1(int, lstat, (const char *path, struct stat *s), (path, s))
P1(int, lstat64, (const char *path, struct stat64 *s), (path, s))
P1(int, fstatat, (int d, const char *path, struct stat *s, int f), (d, path, s, f))
P1(int, fstatat64, (int d, const char *path, struct stat64 *s, int f), (d, path, s, f))
P1(int, statx, (int d, const char *path, int f, unsigned m, struct statx *s), (d, path, f, m, s))
P1(int, faccessat, (int d, const char *path, int m, int f), (d, path, m, f))
P1(int, rmdir, (const char *path), (path))
P1(int, unlink, (const char *path), (path))
P1(int, unlinkat, (int d, const char *path, int f), (d, path, f))
P1(int, remove, (const char *path), (path))
P1(ssize_t, readlink, (const char *restrict path, char *restrict buf, size_t n), (path, buf, n))
P1(DIR *, opendir, (const char *path), (path))
P1(char *, realpath, (const char *restrict path, char *restrict out), (path, out))
P1(int, chmod, (const char *path, mode_t m), (path, m))
P1(int, chown, (const char *path, uid_t u, gid_t g), (path, u, g))
P1(int, lchown, (const char *path, uid_t u, gid_t g), (path, u, g))
P1(int, utime, (const char *path, const struct utimbuf *t), (path, t))
P1(int, utimes, (const char *path, const struct timeval t[2]), (path, t))
P1(int, lutimes, (const char *path, const struct timeval t[2]), (path, t))
P1(int, utimensat, (int d, const char *path, const struct timespec t[2], int f), (d, path, t, f))
P1(int, truncate, (const char *path, off_t n), (path, n))
P1(int, truncate64, (const char *path, off64_t n), (path, n))
P1(int, chdir, (const char *path), (path))
P1(int, statfs, (const char *path, struct statfs *s), (path, s))
P1(int, statvfs, (const char *path, struct statvfs *s), (path, s))
P2(int, rename, (const char *from, const char *to), (from, to))
P2(int, link, (const char *from, const char *to), (from, to))
int symlink(const char *target, const char *path) { REAL(symlink); char b[PATH_MAX]; return real(target, map(path, b)); }
int renameat(int fd, const char *from, int td, const char *to)
{ REAL(renameat); char b[PATH_MAX], c[PATH_MAX]; return real(fd, map(from, b), td, map(to, c)); }

/* Mono 6.8 finds xdg-open for Process.Start of a URL or a document but then gives up before running it, so
 * such a name gets there through here: it passes for a program and its exec runs xdg-open with it. */
static const char *shell_target(const char *p, char *out)
{
    static const char *url[] = { "/http:/", "/https:/", "/mailto:" }, *ext = ".pdf.xls.xlsx.csv.txt.doc.docx.htm.html.rpt.xml.jpg.gif.png.";
    for (int i = 0; i < 3; i++) { const char *s = strstr(p, url[i]); if (s) return s + 1; }
    const char *dot = strrchr(p, '.');
    char x[16];
    if (!dot || strchr(dot, '/') || strlen(dot) > 6) return NULL;
    snprintf(x, sizeof x, "%s.", dot);
    if (!strcasestr(ext, x)) return NULL;
    REAL(access);
    const char *m = map(p, out);
    return real(m, F_OK) ? NULL : m;
}
int access(const char *path, int m)
{
    REAL(access);
    char b[PATH_MAX];
    return (m & X_OK) && shell_target(path, b) ? 0 : real(map(path, b), m);
}
int stat(const char *path, struct stat *s)
{
    REAL(stat);
    char b[PATH_MAX];
    int r = real(map(path, b), s), e = errno;
    const char *t = r && e == ENOENT ? shell_target(path, b) : NULL;
    if (t && t != b && t != path) { memset(s, 0, sizeof *s); s->st_mode = S_IFREG | 0755; return 0; } /* a URL */
    errno = e;
    return r;
}
int execve(const char *path, char *const argv[], char *const envp[])
{
    REAL(execve);
    char b[PATH_MAX];
    const char *t = shell_target(path, b);
    if (!t) return real(path, argv, envp);
    char *const a[] = { "xdg-open", (char *)t, NULL };
    return execvpe("xdg-open", a, envp);
}

/* Binaries built before glibc 2.33 reach stat through these. */
#define XSTAT(name, st) int name(int v, const char *path, struct st *s) \
    { static int (*real)(int, const char *, struct st *); if (!real) real = dlvsym(RTLD_NEXT, #name, "GLIBC_2.2.5"); \
      char b[PATH_MAX]; return real ? real(v, map(path, b), s) : (errno = ENOSYS, -1); }
XSTAT(__xstat, stat) XSTAT(__xstat64, stat64) XSTAT(__lxstat, stat) XSTAT(__lxstat64, stat64)

/* Mono creates the folders above a path itself, but sees "<cwd>/C:\a\b" as one name: make the rest here. */
static int mkdir_under(int (*real)(const char *, mode_t), const char *path, mode_t m)
{
    char b[PATH_MAX];
    const char *q = map(path, b);
    if (q == b)
        for (char *s = b + strlen(getenv("WINHOST_ROOT")) + 1; (s = strchr(s, '/')); *s++ = '/') { *s = 0; real(b, 0777); }
    return real(q, m);
}
int mkdir(const char *path, mode_t m) { REAL(mkdir); return mkdir_under(real, path, m); }

/* ---- kernel32 INI files ---- */
static char *ini_read(const char *file)
{
    char b[PATH_MAX];
    FILE *f = file ? fopen(map(file, b), "rb") : NULL;
    if (!f) return NULL;
    size_t n = 0, cap = 4096, k;
    char *t = malloc(cap);
    while ((k = fread(t + n, 1, cap - n - 1, f)) > 0) if ((n += k) + 1 >= cap) t = realloc(t, cap *= 2);
    fclose(f);
    t[n] = 0;
    if (!memcmp(t, "\xEF\xBB\xBF", 3)) memmove(t, t + 3, (n -= 3) + 1);
    iconv_t cd = iconv_open("UTF-8", "UTF-8");
    char *in = t, *o = malloc(n * 2 + 1), *op = o;
    size_t il = n, ol = n * 2;
    if (iconv(cd, &in, &il, &op, &ol) == (size_t)-1) { /* not UTF-8: an ANSI (CP932) file from Windows */
        iconv_close(cd); cd = iconv_open("UTF-8", "CP932");
        in = t; il = n; op = o; ol = n * 2;
        if (iconv(cd, &in, &il, &op, &ol) != (size_t)-1) { *op = 0; free(t); t = o; o = NULL; }
    }
    iconv_close(cd); free(o);
    return t;
}

static char *trim(char *s, char *e) { while (s < e && (*s == ' ' || *s == '\t')) s++; while (e > s && (e[-1] == ' ' || e[-1] == '\t' || e[-1] == '\r')) e--; *e = 0; return s; }

/* Walks the lines: calls back with the section and, for key lines, key and value (trimmed, NUL-ended copies). */
typedef int (*ini_fn)(void *ctx, const char *sec, const char *key, const char *val, const char *line, const char *end, int hdr);
static void ini_walk(const char *t, ini_fn fn, void *ctx)
{
    char sec[1024] = "", buf[4096];
    for (const char *l = t; l && *l;) {
        const char *e = strchr(l, '\n'), *end = e ? e + 1 : l + strlen(l);
        size_t n = (e ? e : end) - l;
        if (n >= sizeof buf) n = sizeof buf - 1;
        memcpy(buf, l, n); buf[n] = 0;
        char *s = trim(buf, buf + n), *eq, *k = NULL, *v = NULL;
        int hdr = *s == '[';
        if (hdr) { char *c = strchr(s, ']'); snprintf(sec, sizeof sec, "%s", trim(s + 1, c ? c : s + strlen(s))); }
        else if (*s != ';' && (eq = strchr(s, '='))) {
            v = trim(eq + 1, eq + 1 + strlen(eq + 1)); k = trim(s, eq);
            size_t vl = strlen(v);
            if (vl >= 2 && (*v == '"' || *v == '\'') && v[vl - 1] == *v) { v[vl - 1] = 0; v++; }
        }
        if (fn(ctx, sec, k, v, l, end, hdr ? 1 : !*s ? 2 : 0)) return;
        l = end;
    }
}

struct q { const char *app, *key; char *out; size_t len; };
static void q_add(struct q *q, const char *s) { size_t n = strlen(s) + 1; q->out = realloc(q->out, q->len + n + 1); memcpy(q->out + q->len, s, n); q->len += n; }
static int q_find(void *c, const char *sec, const char *key, const char *val, const char *l, const char *e, int hdr)
{
    struct q *q = c;
    (void)l; (void)e;
    if (!q->app) { if (hdr == 1) q_add(q, sec); return 0; }
    if (!key || strcasecmp(sec, q->app)) return 0;
    if (!q->key) { q_add(q, key); return 0; }
    if (strcasecmp(key, q->key)) return 0;
    q_add(q, val);
    return 1;
}
static int ini_get(const char *app, const char *key, const char *file, struct q *q)
{
    char *t = ini_read(file);
    *q = (struct q){ app, key, NULL, 0 };
    ini_walk(t, q_find, q);
    free(t);
    return q->out != NULL;
}

/* Copies whole UTF-8 characters that fit in size-1 bytes; returns the characters copied. */
static unsigned put(char *buf, unsigned size, const char *s, size_t n, unsigned *bytes)
{
    unsigned b = 0, ch = 0;
    while (b < n) {
        unsigned l = 1;
        while (b + l < n && (s[b + l] & 0xC0) == 0x80) l++;
        if (b + l > size - 1) break;
        b += l; ch++;
    }
    memcpy(buf, s, b); buf[b] = 0;
    if (bytes) *bytes = b;
    return ch;
}

unsigned GetPrivateProfileString(const char *app, const char *key, const char *def, char *buf, unsigned size, const char *file)
{
    struct q q;
    if (!buf || !size) return 0;
    if (app && key) {
        ini_get(app, key, file, &q);
        const char *v = q.out;
        char d[4096] = "";
        if (!v && def) { snprintf(d, sizeof d, "%s", def); trim(d, d + strlen(d)); v = d; }
        unsigned r = put(buf, size, v ? v : "", strlen(v ? v : ""), NULL);
        free(q.out);
        return r;
    }
    /* a list: the names, each NUL-ended, then one more NUL */
    ini_get(app, key, file, &q);
    unsigned done = 0, r = 0;
    if (size < 2) { buf[0] = 0; free(q.out); return 0; }
    for (size_t i = 0; i < q.len; i += strlen(q.out + i) + 1) {
        unsigned b, c = put(buf + done, size - 1 - done, q.out + i, strlen(q.out + i), &b);
        done += b + 1; r += c + 1;
        if (b < strlen(q.out + i)) { free(q.out); buf[size - 1] = 0; return size - 2; }
    }
    buf[done] = 0;
    free(q.out);
    return r;
}
unsigned GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, unsigned size, const char *file)
{ return GetPrivateProfileString(app, key, def, buf, size, file); }

unsigned GetPrivateProfileIntA(const char *app, const char *key, int def, const char *file)
{
    struct q q;
    if (!ini_get(app, key, file, &q)) return def;
    char *s = q.out;
    long v = (s[0] == '0' && (s[1] | 32) == 'x') ? strtol(s + 2, NULL, 16) : strtol(s, NULL, 10);
    free(q.out);
    return (unsigned)v;
}
unsigned GetPrivateProfileInt(const char *app, const char *key, int def, const char *file)
{ return GetPrivateProfileIntA(app, key, def, file); }

struct w { const char *app, *key, *val; FILE *f; int in, seen, done, blanks; };
static void w_line(struct w *w, const char *l, const char *e)
{
    size_t n = e - l;
    while (n && (l[n - 1] == '\n' || l[n - 1] == '\r')) n--;
    for (; w->blanks; w->blanks--) fputs("\r\n", w->f);
    fwrite(l, 1, n, w->f); fputs("\r\n", w->f);
}
static void w_put(struct w *w) { if (w->val && !w->done) fprintf(w->f, "%s=%s\r\n", w->key, w->val); w->done = 1; }
/* Copies the file, putting the key in (or leaving it or the whole section out); blank lines wait so that
 * a new key goes after the section's last line. */
static int w_each(void *c, const char *sec, const char *key, const char *val, const char *l, const char *e, int hdr)
{
    struct w *w = c;
    (void)val;
    if (hdr == 1) {
        if (w->in && w->key) w_put(w);
        w->in = !strcasecmp(sec, w->app);
        w->seen |= w->in;
        if (!w->in || w->key) w_line(w, l, e);
    } else if (w->in && !w->key) {
    } else if (hdr == 2) {
        w->blanks++;
    } else if (w->in && key && !strcasecmp(key, w->key)) {
        for (; w->blanks; w->blanks--) fputs("\r\n", w->f);
        if (!w->done && w->val) { fwrite(l, 1, strchr(l, '=') - l, w->f); fprintf(w->f, "=%s\r\n", w->val); }
        w->done = 1;
    } else w_line(w, l, e);
    return 0;
}
int WritePrivateProfileString(const char *app, const char *key, const char *val, const char *file)
{
    if (!app || !file) return 0;
    char *t = ini_read(file), b[PATH_MAX], tmp[PATH_MAX + 8];
    const char *path = map(file, b);
    snprintf(tmp, sizeof tmp, "%s.tmp", path);
    struct w w = { app, key, val, fopen(tmp, "wb"), 0, 0, 0, 0 };
    if (!w.f) { free(t); return 0; }
    ini_walk(t, w_each, &w);
    if (w.in && w.key) w_put(&w);
    for (; w.blanks; w.blanks--) fputs("\r\n", w.f);
    if (!w.seen && key && val) fprintf(w.f, "[%s]\r\n%s=%s\r\n", app, key, val);
    int ok = !fclose(w.f) && !rename(tmp, path);
    free(t);
    return ok;
}
int WritePrivateProfileStringA(const char *app, const char *key, const char *val, const char *file)
{ return WritePrivateProfileString(app, key, val, file); }

/* ---- unlha32, handed on to jlha (Debian jlha-utils); names in the archive are Shift_JIS, as on Windows ---- */
extern char **environ;
static int running;

unsigned short UnlhaGetVersion(void) { return 100; /* 1.00: this stand-in's own version */ }
int UnlhaGetRunning(void) { return running; }

/* Every LHA header has its method, "-lh5-" and the like, at offset 2. */
int UnlhaCheckArchive(const char *file, int mode)
{
    char h[7];
    FILE *f = fopen(file, "rb");
    size_t n = f ? fread(h, 1, 7, f) : 0;
    (void)mode;
    if (f) fclose(f);
    return n == 7 && h[2] == '-' && h[3] == 'l' && h[6] == '-';
}

static int jlha(const char *dir, char **argv, char *log, size_t cap, size_t *len)
{
    char *env[256];
    int n = 0, p[2];
    for (char **e = environ; *e && n < 253; e++) if (strncmp(*e, "LD_PRELOAD=", 11) && strncmp(*e, "LC_ALL=", 7)) env[n++] = *e;
    env[n++] = "LC_ALL=C.UTF-8"; env[n] = NULL;
    if (pipe(p)) return -1;
    pid_t pid = fork();
    if (!pid) {
        dup2(p[1], 1); dup2(p[1], 2); close(p[0]);
        if (chdir(dir) == 0) execvpe("jlha", argv, env);
        _exit(127);
    }
    close(p[1]);
    ssize_t k;
    while (pid > 0 && (k = read(p[0], log + *len, cap - 1 - *len)) > 0) *len += k;
    log[*len] = 0;
    close(p[0]);
    int st = -1;
    if (pid > 0) while (waitpid(pid, &st, 0) < 0 && errno == EINTR) ;
    return WIFEXITED(st) ? WEXITSTATUS(st) : -1;
}

static void absolute(const char *p, char *out)
{
    char b[PATH_MAX], c[PATH_MAX];
    const char *q = map(p, b);
    if (*q == '/' || !getcwd(c, sizeof c)) snprintf(out, PATH_MAX, "%s", q);
    else snprintf(out, PATH_MAX, "%s/%s", c, q);
}

/* The command line is the one Unlha32 takes: "a [-switches] archive [base\] files..." or
 * "x [-switches] archive [dest\] [patterns...]"; -x1 keeps the names' folders below base\. */
int Unlha(void *hwnd, const char *cmdline, char *out, int size)
{
    char c[8192], *tok[64], arc[PATH_MAX] = "", dir[PATH_MAX] = "", *dirtok = NULL, *spec[64], log[65536];
    int nt = 0, ns = 0, keep = 0, rc = 0;
    size_t len = 0;
    (void)hwnd;
    snprintf(c, sizeof c, "%s", cmdline ? cmdline : "");
    for (char *s = c; *s && nt < 64;) {
        while (*s == ' ') s++;
        if (!*s) break;
        char *e = *s == '"' ? strchr(++s, '"') : strchr(s, ' ');
        tok[nt++] = s;
        if (!e) break;
        *e = 0; s = e + 1;
    }
    for (int i = 1; i < nt; i++) {
        size_t l = strlen(tok[i]);
        if (tok[i][0] == '-') { if (tok[i][1] == 'x' && tok[i][2] != '0') keep = 1; }
        else if (!*arc) absolute(tok[i], arc);
        else if (!*dir && !ns && l && (tok[i][l - 1] == '\\' || tok[i][l - 1] == '/')) {
            absolute(dirtok = tok[i], dir);
            for (size_t k = strlen(dir); k > 1 && dir[k - 1] == '/'; k--) dir[k - 1] = 0;
        }
        else spec[ns++] = tok[i];
    }
    if (!nt || !*arc) return 1;
    running = 1;
    char cmd = tok[0][0] | 32;
    if (cmd == 'a' || cmd == 'u') {
        char bak[PATH_MAX + 4]; /* jlha keeps the archive it adds to as name.bak */
        snprintf(bak, sizeof bak, "%.*s.bak", (int)(strrchr(arc, '.') > strrchr(arc, '/') ? strrchr(arc, '.') - arc : (long)strlen(arc)), arc);
        int had = !access(bak, F_OK);
        for (int i = 0; i < ns && !rc; i++) {
            char full[PATH_MAX], m[PATH_MAX], cwd[PATH_MAX], *argv[1024] = { "jlha", cmd == 'a' ? "ay" : "uy", arc };
            int na = 3;
            snprintf(full, sizeof full, "%s%s", dirtok ? dirtok : "", spec[i]);
            absolute(full, m);
            const char *rel;
            if (*dir && keep) { snprintf(cwd, sizeof cwd, "%s", dir); rel = m + strlen(dir) + 1; }
            else { snprintf(cwd, sizeof cwd, "%s", m); *strrchr(cwd, '/') = 0; rel = strrchr(m, '/') + 1; }
            const char *name = strrchr(rel, '/') ? strrchr(rel, '/') + 1 : rel;
            static char names[256][PATH_MAX];
            char pat[NAME_MAX + 1], sub[PATH_MAX];
            snprintf(pat, sizeof pat, "%s", strcmp(name, "*.*") ? name : "*");
            if (strpbrk(pat, "*?")) { /* Windows wildcards: matched here, without regard to case */
                snprintf(sub, sizeof sub, "%s/%.*s", cwd, (int)(name - rel), rel);
                DIR *d = opendir(sub);
                struct dirent *e;
                while (d && (e = readdir(d)) && na < 3 + 256)
                    if (e->d_name[0] != '.' && !fnmatch(pat, e->d_name, FNM_CASEFOLD)) {
                        snprintf(names[na - 3], PATH_MAX, "%.*s%s", (int)(name - rel), rel, e->d_name);
                        argv[na] = names[na - 3]; na++;
                    }
                if (d) closedir(d);
            } else argv[na++] = (char *)rel;
            argv[na] = NULL;
            rc = na == 3 ? 2 : jlha(cwd, argv, log, sizeof log, &len);
            if (!rc && (strstr(log, "Cannot access") || strstr(log, "Exception") || access(arc, F_OK))) rc = 2;
        }
        if (!had) unlink(bak);
    } else if (cmd == 'x' || cmd == 'e' || cmd == 'l' || cmd == 'v' || cmd == 't') {
        char *argv[80] = { "jlha", cmd == 'x' ? "xfy" : cmd == 'e' ? "xfyi" : cmd == 't' ? "ty" : "ly", arc }, cwd[PATH_MAX];
        int na = 3;
        for (int i = 0; i < ns && na < 79; i++) if (strcmp(spec[i], "*") && strcmp(spec[i], "*.*")) argv[na++] = spec[i];
        argv[na] = NULL;
        if (*dir) for (char *s = dir + 1;; *s++ = '/') { s = strchr(s, '/'); if (s) *s = 0; mkdir(dir, 0777); if (!s) break; }
        if (!getcwd(cwd, sizeof cwd)) *cwd = 0;
        if (!UnlhaCheckArchive(arc, 0)) rc = 3;
        else rc = jlha(*dir ? dir : cwd, argv, log, sizeof log, &len);
        if (!rc && (strstr(log, "Fatal") || strstr(log, "Exception"))) rc = 2;
    } else rc = 1;
    running = 0;
    if (out && size > 0) { size_t n = strlen(out); if (n > (size_t)size - 1) n = size - 1; if (n > len) n = len; memcpy(out, log, n); }
    return rc;
}

/* ---- wininet ---- */
int InternetGetConnectedState(int *flags, int reserved)
{
    struct ifaddrs *a, *i;
    int up = 0;
    (void)reserved;
    if (!getifaddrs(&a)) {
        for (i = a; i; i = i->ifa_next)
            if (i->ifa_addr && (i->ifa_flags & IFF_UP) && (i->ifa_flags & IFF_RUNNING) && !(i->ifa_flags & IFF_LOOPBACK)) up = 1;
        freeifaddrs(a);
    }
    if (flags) *flags = up ? 0x02 /* INTERNET_CONNECTION_LAN */ : 0;
    return up;
}
