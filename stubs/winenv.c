/* Stands in for Windows (file paths, starting documents as its shell does, KERNEL32.DLL's INI API) for programs run under Mono: an LD_PRELOAD library. */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <fcntl.h>
#include <iconv.h>
#include <limits.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/statfs.h>
#include <sys/statvfs.h>
#include <sys/time.h>
#include <unistd.h>
#include <utime.h>

extern char **environ;

/* The C library's own function f, which the wrapper of the same name calls after mapping the path. */
#define REAL(f) ((__typeof__(f) *)real(&real_##f, #f))
#define DECLARE(f) static void *real_##f
static void *real(void **f, const char *name) { return *f ? *f : (*f = dlsym(RTLD_NEXT, name)); }
DECLARE(open); DECLARE(open64); DECLARE(openat); DECLARE(fopen); DECLARE(fopen64);
DECLARE(stat); DECLARE(lstat); DECLARE(fstatat); DECLARE(access); DECLARE(faccessat);
DECLARE(mkdir); DECLARE(rmdir); DECLARE(unlink); DECLARE(rename); DECLARE(opendir);
DECLARE(chmod); DECLARE(utime); DECLARE(utimes); DECLARE(utimensat); DECLARE(readlink);
DECLARE(realpath); DECLARE(link); DECLARE(symlink); DECLARE(statfs); DECLARE(statvfs);
DECLARE(chdir); DECLARE(execve); DECLARE(execvp);

static char winroot[PATH_MAX];      /* $WINROOT: drive X: is the folder $WINROOT/x, UNC paths are under $WINROOT/unc */
static char rootnames[8192];        /* the names in Linux's / as "/bin/boot/.../" */
static char shell_open[PATH_MAX];   /* ../bin/shell-open, beside the folder of this library */
static void *mono_base;             /* where the mono executable is loaded, when this process is mono */
static int debug;                   /* WINENV_DEBUG set: print each mapping to stderr */
static __thread char started[PATH_MAX]; /* what the Mono runtime is about to start (see access) */

static const char *map(const char *p, char *out);

__attribute__((constructor)) static void init(int argc, char **argv, char **envp)
{
    const char *r = getenv("WINROOT");
    Dl_info i;
    DIR *d;
    struct dirent *e;
    size_t n = 1;

    if (r && r[0] == '/')
        snprintf(winroot, sizeof winroot, "%s", r);
    debug = getenv("WINENV_DEBUG") != NULL;
    if (dladdr((void *)init, &i) && strrchr(i.dli_fname, '/'))
        snprintf(shell_open, sizeof shell_open, "%.*s/../bin/shell-open",
                 (int)(strrchr(i.dli_fname, '/') - i.dli_fname), i.dli_fname);
    void *m = dlsym(RTLD_DEFAULT, "mono_main");
    if (m && dladdr(m, &i))
        mono_base = i.dli_fbase;
    rootnames[0] = '/';
    if ((d = REAL(opendir)("/"))) {
        while ((e = readdir(d)) && n + strlen(e->d_name) + 2 < sizeof rootnames)
            n += sprintf(rootnames + n, "%s/", e->d_name);
        closedir(d);
    }
    /* The program that mono runs goes by its mapped path, so that its own folder is its application base. */
    for (int k = 1; mono_base && k < argc; k++)
        if (argv[k][0] != '-') {
            char b[PATH_MAX];
            if (map(argv[k], b) == b)
                argv[k] = strdup(b);
            break;
        }
}

static int lower(int c) { return c >= 'A' && c <= 'Z' ? c + 32 : c; }
static int is_letter(int c) { return lower(c) >= 'a' && lower(c) <= 'z'; }
static int is_blank(int c) { return c == ' ' || c == '\t'; }

/* Are the n bytes of a and b the same, without regard to (ASCII) case? */
static int same(const char *a, const char *b, size_t n)
{
    while (n--)
        if (lower(*a++) != lower(*b++))
            return 0;
    return 1;
}

/* Appends "/name" (len bytes) to the path out of length n, spelled as the entry of that folder that
   matches without regard to case. *found is cleared when no entry matches (and then stays cleared). */
static size_t add(char *out, size_t n, const char *name, size_t len, int *found)
{
    struct stat s;
    struct dirent *e;
    DIR *d;

    if (n + 1 + len >= PATH_MAX)
        return n;
    out[n] = '/';
    memcpy(out + n + 1, name, len);
    out[n + 1 + len] = 0;
    if (*found && REAL(lstat)(out, &s) != 0) {
        *found = 0;
        out[n] = 0;
        if ((d = REAL(opendir)(out))) {
            while (!*found && (e = readdir(d)))
                if (strlen(e->d_name) == len && same(e->d_name, name, len)) {
                    memcpy(out + n + 1, e->d_name, len);
                    *found = 1;
                }
            closedir(d);
        }
        out[n] = '/';
    }
    return n + 1 + len;
}

/* The Linux path of path p: p itself, or out holding where the Windows path in p lives under WINROOT. */
static const char *map(const char *p, char *out)
{
    const char *w = NULL, *rest;
    size_t n, base;
    int found = 1, guessed = 0;

    started[0] = 0;
    if (!p || !winroot[0])
        return p;
    /* A Windows path may follow the current folder that Mono put in front: "/cwd/c:\x", "/cwd/\\host\x". */
    for (const char *s = p; *s && !w; s++)
        if ((s == p || s[-1] == '/') &&
            (*s == '\\' || (is_letter(*s) && s[1] == ':' && (!s[2] || s[2] == '\\' || s[2] == '/'))))
            w = s;
    if (w && w[0] == '\\' && w[1] == '\\') {        /* \\host\share\rest */
        n = snprintf(out, PATH_MAX, "%s/unc", winroot);
        rest = w + 2;
    } else if (w && w[0] == '\\') {                 /* \rest is on drive C: */
        n = snprintf(out, PATH_MAX, "%s/c", winroot);
        rest = w;
    } else if (w) {                                 /* X:\rest */
        n = snprintf(out, PATH_MAX, "%s/%c", winroot, lower(w[0]));
        rest = w + 2;
    } else if (strchr(p, '\\')) {                   /* "\" is a separator everywhere */
        for (n = 0; p[n] && n < PATH_MAX - 1; n++)
            out[n] = p[n] == '\\' ? '/' : p[n];
        out[n] = 0;
        return out;
    } else if (p[0] == '/') {
        /* Mono drops the drive letter of a program or document that it starts, and turns its "\" into "/":
           "c:\exact\x.exe" comes as "/exact/x.exe", "\\host\share\x" as "//host/share/x". Such a path is
           taken as on C: (or as UNC) when its first name is not in Linux's / (for UNC: in any case) and is
           there on C: (a host under unc/). */
        int unc = p[1] == '/' && p[2] && p[2] != '/';
        size_t len = strcspn(p + 1 + unc, "/");
        char first[NAME_MAX + 3];
        if (!len || len > NAME_MAX)
            return p;
        snprintf(first, sizeof first, "/%.*s/", (int)len, p + 1 + unc);
        if (!unc && strstr(rootnames, first))
            return p;
        n = snprintf(out, PATH_MAX, "%s/%s", winroot, unc ? "unc" : "c");
        rest = p + unc;
        guessed = 1;
    } else
        return p;
    base = n;
    while (*rest) {
        size_t len = strcspn(rest, "/\\");
        if (len == 2 && rest[0] == '.' && rest[1] == '.') {
            while (n > base && out[--n] != '/')
                ;
            out[n] = 0;
        } else if (len && !(len == 1 && rest[0] == '.')) {
            n = add(out, n, rest, len, &found);
            if (guessed && !found)
                return p;
            guessed = 0;
        }
        rest += len + (rest[len] != 0);
    }
    if (debug)
        fprintf(stderr, "winenv: %s -> %s\n", p, out);
    return out;
}

/* Where a URL ("scheme://...") starts in p, also after a folder that Mono put in front; NULL if none. */
static const char *url(const char *p)
{
    const char *s = p ? strstr(p, "://") : NULL, *b = s;
    if (!s)
        return NULL;
    while (b > p && (is_letter(b[-1]) || (b[-1] >= '0' && b[-1] <= '9') || strchr("+.-", b[-1])))
        b--;
    return s - b >= 2 && is_letter(*b) && (b == p || b[-1] == '/') ? b : NULL;
}

/* Makes the missing folders above the mapped path q. */
static void make_parents(char *q)
{
    for (char *s = q + strlen(winroot) + 1; (s = strchr(s, '/')); *s++ = '/') {
        *s = 0;
        REAL(mkdir)(q, 0777);
    }
}

#define MODE(flags) mode_t m = 0; if (flags & (O_CREAT | O_TMPFILE)) { va_list a; va_start(a, flags); m = va_arg(a, mode_t); va_end(a); }
int open(const char *p, int f, ...) { char b[PATH_MAX]; MODE(f); return REAL(open)(map(p, b), f, m); }
int open64(const char *p, int f, ...) { char b[PATH_MAX]; MODE(f); return REAL(open64)(map(p, b), f, m); }
int openat(int d, const char *p, int f, ...) { char b[PATH_MAX]; MODE(f); return REAL(openat)(d, map(p, b), f, m); }
FILE *fopen(const char *p, const char *m) { char b[PATH_MAX]; return REAL(fopen)(map(p, b), m); }
FILE *fopen64(const char *p, const char *m) { char b[PATH_MAX]; return REAL(fopen64)(map(p, b), m); }
int lstat(const char *p, struct stat *s) { char b[PATH_MAX]; return REAL(lstat)(map(p, b), s); }
int fstatat(int d, const char *p, struct stat *s, int f) { char b[PATH_MAX]; return REAL(fstatat)(d, map(p, b), s, f); }
int faccessat(int d, const char *p, int m, int f) { char b[PATH_MAX]; return REAL(faccessat)(d, map(p, b), m, f); }
int rmdir(const char *p) { char b[PATH_MAX]; return REAL(rmdir)(map(p, b)); }
int unlink(const char *p) { char b[PATH_MAX]; return REAL(unlink)(map(p, b)); }
int rename(const char *p, const char *q) { char b[PATH_MAX], c[PATH_MAX]; return REAL(rename)(map(p, b), map(q, c)); }
DIR *opendir(const char *p) { char b[PATH_MAX]; return REAL(opendir)(map(p, b)); }
int chmod(const char *p, mode_t m) { char b[PATH_MAX]; return REAL(chmod)(map(p, b), m); }
int utime(const char *p, const struct utimbuf *t) { char b[PATH_MAX]; return REAL(utime)(map(p, b), t); }
int utimes(const char *p, const struct timeval t[2]) { char b[PATH_MAX]; return REAL(utimes)(map(p, b), t); }
int utimensat(int d, const char *p, const struct timespec t[2], int f) { char b[PATH_MAX]; return REAL(utimensat)(d, map(p, b), t, f); }

/* Windows names a process after its program: the /proc/<pid>/exe of another process that runs under mono
   (from which Mono takes a process's name) is the program that mono runs, its first argument that is
   not an option, rather than mono itself. */
ssize_t readlink(const char *p, char *buf, size_t n)
{
    char b[PATH_MAX], name[64], args[PATH_MAX] = "", *a = args, *slash;
    ssize_t r = REAL(readlink)(map(p, b), buf, n), len = 0;
    int pid = 0;
    FILE *f;

    if (r <= 0 || sscanf(p, "/proc/%d/", &pid) != 1 || pid == getpid() ||
        (snprintf(name, sizeof name, "/proc/%d/exe", pid), strcmp(p, name)))
        return r;
    slash = memrchr(buf, '/', r);
    if (!slash || r - (slash + 1 - buf) < 4 || strncmp(slash + 1, "mono", 4))
        return r;
    snprintf(name, sizeof name, "/proc/%d/cmdline", pid);
    if ((f = REAL(fopen)(name, "rb"))) {
        len = fread(args, 1, sizeof args - 1, f);
        fclose(f);
    }
    for (a += strlen(a) + 1; a < args + len && *a == '-'; a += strlen(a) + 1)
        ;
    if (a >= args + len)
        return r;
    if (*(a = (char *)map(a, b)) != '/') {         /* a path relative to that process's folder */
        ssize_t c;
        if (a != b)
            strcpy(b, a);
        snprintf(name, sizeof name, "/proc/%d/cwd", pid);
        if ((c = REAL(readlink)(name, args, sizeof args - 1)) <= 0)
            return r;
        snprintf(args + c, sizeof args - c, "/%s", b);
        a = args;
    }
    r = strlen(a) < n ? strlen(a) : n;
    memcpy(buf, a, r);
    return r;
}
char *realpath(const char *p, char *r) { char b[PATH_MAX]; return REAL(realpath)(map(p, b), r); }
int link(const char *p, const char *q) { char b[PATH_MAX], c[PATH_MAX]; return REAL(link)(map(p, b), map(q, c)); }
int symlink(const char *p, const char *q) { char b[PATH_MAX], c[PATH_MAX]; return REAL(symlink)(map(p, b), map(q, c)); }
int statfs(const char *p, struct statfs *s) { char b[PATH_MAX]; return REAL(statfs)(map(p, b), s); }
int statvfs(const char *p, struct statvfs *s) { char b[PATH_MAX]; return REAL(statvfs)(map(p, b), s); }
int chdir(const char *p) { char b[PATH_MAX]; return REAL(chdir)(map(p, b)); }

int mkdir(const char *p, mode_t m)
{
    char b[PATH_MAX];
    const char *q = map(p, b);
    if (q == b && winroot[0] && !strncmp(b, winroot, strlen(winroot)))
        make_parents(b);
    return REAL(mkdir)(q, m);
}

/* Mono's runtime starts a program only when access(X_OK) passes and stat() shows a regular file, and its
   fall-back for anything else (xdg-open) does nothing in Mono 6.8. So, to the runtime, a document, a
   folder or a URL counts as a program, and execve() below hands it to shell-open. */
int access(const char *p, int mode)
{
    char b[PATH_MAX];
    const char *q = map(p, b);
    struct stat s;
    Dl_info i;
    int r = REAL(access)(q, mode);

    if ((mode & X_OK) && mono_base && dladdr(__builtin_return_address(0), &i) && i.dli_fbase == mono_base &&
        (url(p) || (REAL(stat)(q, &s) == 0 && (r != 0 || S_ISDIR(s.st_mode))))) {
        snprintf(started, sizeof started, "%s", p);
        return 0;
    }
    return r;
}

int stat(const char *p, struct stat *s)
{
    char b[PATH_MAX];
    int starting = started[0] && !strcmp(p, started);   /* the runtime checks what it is about to start */
    int r = REAL(stat)(map(p, b), s);

    if (starting && (r != 0 || S_ISDIR(s->st_mode))) {
        memset(s, 0, sizeof *s);
        s->st_mode = S_IFREG | 0755;
        return 0;
    }
    return r;
}

/* Runs a program; a document, a folder or a URL goes to shell-open, as Windows' shell would open it. */
int execve(const char *p, char *const argv[], char *const envp[])
{
    char b[PATH_MAX];
    const char *q = map(p, b), *u = url(p);
    struct stat s;
    int n = 0, k = 2;

    if (u || (REAL(stat)(q, &s) == 0 && (S_ISDIR(s.st_mode) || REAL(access)(q, X_OK) != 0))) {
        while (argv[n])
            n++;
        char *v[n + 3];
        v[0] = "shell-open";
        v[1] = (char *)(u ? u : q);
        for (int j = 1; j < n; j++)
            v[k++] = argv[j];
        v[k] = NULL;
        return REAL(execve)(shell_open, v, envp);
    }
    return REAL(execve)(q, argv, envp);
}

int execv(const char *p, char *const argv[]) { return execve(p, argv, environ); }

int execvp(const char *f, char *const argv[])
{
    return strchr(f, '/') || strchr(f, '\\') ? execve(f, argv, environ) : REAL(execvp)(f, argv);
}

/* ---- KERNEL32.DLL's INI functions. Mono passes UTF-8; the files are in Windows' ANSI code page (Shift-JIS). */

/* Converts n bytes of text from one character set to another: a new NUL-terminated string. */
static char *convert(const char *text, size_t n, const char *to, const char *from, size_t *len)
{
    char *out = malloc(n * 3 + 1), *o = out, *in = (char *)text;
    size_t left = n * 3;
    iconv_t cd = iconv_open(to, from);

    while (n && cd != (iconv_t)-1 && iconv(cd, &in, &n, &o, &left) == (size_t)-1) {
        *o++ = '?';             /* a byte that does not convert */
        left--;
        in++;
        n--;
    }
    if (cd == (iconv_t)-1) {
        memcpy(out, text, n);
        o = out + n;
    } else
        iconv_close(cd);
    *o = 0;
    *len = o - out;
    return out;
}

/* The INI file at the (mapped) path as UTF-8 text; NULL when it cannot be read. */
static char *load(const char *path)
{
    FILE *f = REAL(fopen)(path, "rb");
    char *raw = NULL, *text;
    size_t n = 0, len;

    if (!f)
        return NULL;
    FILE *m = open_memstream(&raw, &n);
    int c;
    while ((c = getc(f)) != EOF)
        putc(c, m);
    fclose(f);
    fclose(m);
    text = convert(raw, n, "UTF-8", "CP932", &len);
    free(raw);
    return text;
}

/* The next line of text at *t (its length in *n, without the line end); NULL at the end. */
static const char *next_line(const char **t, size_t *n)
{
    const char *l = *t;
    if (!*l)
        return NULL;
    *n = strcspn(l, "\r\n");
    *t = l + *n;
    if (**t == '\r')
        (*t)++;
    if (**t == '\n')
        (*t)++;
    return l;
}

/* s (length *n) without surrounding blanks. */
static const char *trim(const char *s, size_t *n)
{
    while (*n && is_blank(*s))
        s++, (*n)--;
    while (*n && is_blank(s[*n - 1]))
        (*n)--;
    return s;
}

/* 0 if line l is not a section header, 2 if it is that of section app, 1 for another section. */
static int section(const char *l, size_t n, const char *app)
{
    const char *end;
    l = trim(l, &n);
    if (!n || *l != '[' || !(end = memchr(l, ']', n)))
        return 0;
    n = end - l - 1;
    l = trim(l + 1, &n);
    return 1 + (strlen(app) == n && same(l, app, n));
}

/* The value in line l if it sets key (its length in *vn), else NULL. */
static const char *value(const char *l, size_t n, const char *key, size_t *vn)
{
    const char *eq = memchr(l, '=', n), *k;
    size_t kn;
    if (!eq)
        return NULL;
    kn = eq - l;
    k = trim(l, &kn);
    if (strlen(key) != kn || !same(k, key, kn))
        return NULL;
    *vn = n - (eq + 1 - l);
    return trim(eq + 1, vn);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, int size, const char *file)
{
    char b[PATH_MAX];
    char *text = load(map(file, b));
    const char *t = text, *l, *v = def ? def : "", *found;
    size_t n, fn, vn = strlen(v);
    int in = 0;

    while (vn && is_blank(v[vn - 1]))   /* Windows drops the trailing blanks of the default */
        vn--;
    while (text && app && key && (l = next_line(&t, &n))) {
        int s = section(l, n, app);
        if (s)
            in = s == 2;
        else if (in && (found = value(l, n, key, &fn))) {
            v = found;
            vn = fn;
            if (vn >= 2 && (*v == '"' || *v == '\'') && v[vn - 1] == *v)
                v++, vn -= 2;
            break;
        }
    }
    if (size <= 0)
        vn = 0;
    else if (vn > (size_t)size - 1)
        for (vn = size - 1; vn && (v[vn] & 0xC0) == 0x80; vn--)   /* do not cut a UTF-8 character */
            ;
    if (size > 0) {
        memmove(buf, v, vn);
        buf[vn] = 0;
    }
    free(text);
    return vn;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *val, const char *file)
{
    char b[PATH_MAX];
    const char *path = map(file, b), *l, *t;
    char *text = load(path), *out = NULL, *cp;
    size_t n, vn, outn = 0, cpn;
    int in = 0, seen = 0, done = 0, blanks = 0;
    FILE *o, *f;

    if (!app) {
        free(text);
        return 1;
    }
    o = open_memstream(&out, &outn);
    for (t = text ? text : ""; (l = next_line(&t, &n));) {
        int s = section(l, n, app);
        if (s) {
            if (in && key && val && !done)          /* a new key goes at the end of its section */
                fprintf(o, "%s=%s\r\n", key, val);
            in = s == 2 && !seen;
            seen |= in;
        }
        if (in && !key)                             /* deleting the section */
            continue;
        vn = n;
        if (trim(l, &vn) && !vn) {
            blanks++;                               /* written before the next line that is not blank */
            continue;
        }
        for (; blanks; blanks--)
            fputs("\r\n", o);
        if (in && !s && !done && value(l, n, key, &vn)) {
            size_t kn = (const char *)memchr(l, '=', n) - l;
            const char *k = trim(l, &kn);           /* the key as the file spells it */
            done = 1;
            if (val)
                fprintf(o, "%.*s=%s\r\n", (int)kn, k, val);
            continue;                               /* replaced, or deleted when val is NULL */
        }
        fprintf(o, "%.*s\r\n", (int)n, l);
    }
    if (in && key && val && !done)
        fprintf(o, "%s=%s\r\n", key, val);
    for (; blanks; blanks--)
        fputs("\r\n", o);
    if (!seen && key && val)                        /* a new section goes at the end of the file */
        fprintf(o, "[%s]\r\n%s=%s\r\n", app, key, val);
    fclose(o);
    free(text);
    cp = convert(out, outn, "CP932", "UTF-8", &cpn);
    free(out);
    f = REAL(fopen)(path, "wb");
    n = f ? fwrite(cp, 1, cpn, f) : 0;
    free(cp);
    return f && !fclose(f) && n == cpn;
}
