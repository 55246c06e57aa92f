/* Stand-in support, not part of the program: an LD_PRELOAD shim for running the program under Mono.
 * 1. It lets Mono's SerialPort open a pseudo-terminal: on a pty the modem-line ioctls fail and
 *    tcsetattr reports EINVAL for the parity bit; for a pty these calls succeed. Other file
 *    descriptors are left alone.
 * 2. It turns the backslashes of the program's Windows paths ("c:\RAMS_Projekte\x.rms") into
 *    slashes for open, stat, access and mkdir. MONO_IOMAP maps them for opening a file only, so
 *    File.Exists and Directory.Exists would not find what the program wrote; the drive "c:"
 *    stays a folder of the start folder. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <string.h>
#include <limits.h>
#include <fcntl.h>
#include <unistd.h>

/* Unix98 pty slaves have the major numbers 136 to 143. */
static int is_pty(int fd) {
    struct stat st;
    return fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long req, ...) {
    static int (*real)(int, unsigned long, void *);
    va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
    if (!real) real = dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r != 0 && is_pty(fd) && (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
        if (req == TIOCMGET && arg) *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CAR;
        return 0;
    }
    return r;
}

int tcsetattr(int fd, int act, const struct termios *t) {
    static int (*real)(int, int, const struct termios *);
    if (!real) real = dlsym(RTLD_NEXT, "tcsetattr");
    int r = real(fd, act, t);
    return (r != 0 && is_pty(fd)) ? 0 : r;
}

static const char *map(const char *p, char *buf) {
    if (!p || !strchr(p, '\\') || strlen(p) >= PATH_MAX) return p;
    strcpy(buf, p);
    for (char *c = buf; *c; c++)
        if (*c == '\\') *c = '/';
    return buf;
}

#define REAL(name) static __typeof__(name) *real; char buf[PATH_MAX]; \
    if (!real) real = dlsym(RTLD_NEXT, #name);

int stat(const char *p, struct stat *st) { REAL(stat) return real(map(p, buf), st); }
int lstat(const char *p, struct stat *st) { REAL(lstat) return real(map(p, buf), st); }
int stat64(const char *p, struct stat64 *st) { REAL(stat64) return real(map(p, buf), st); }
int lstat64(const char *p, struct stat64 *st) { REAL(lstat64) return real(map(p, buf), st); }
int fstatat(int fd, const char *p, struct stat *st, int fl) { REAL(fstatat) return real(fd, map(p, buf), st, fl); }
int fstatat64(int fd, const char *p, struct stat64 *st, int fl) { REAL(fstatat64) return real(fd, map(p, buf), st, fl); }
int access(const char *p, int mode) { REAL(access) return real(map(p, buf), mode); }
int mkdir(const char *p, mode_t mode) { REAL(mkdir) return real(map(p, buf), mode); }

/* The mode argument is read only when a file may be created, as open itself does. */
#define MODE(fl) mode_t m = 0; if ((fl) & (O_CREAT | O_TMPFILE)) { va_list ap; va_start(ap, fl); m = va_arg(ap, mode_t); va_end(ap); }
int open(const char *p, int fl, ...) { REAL(open) MODE(fl) return real(map(p, buf), fl, m); }
int open64(const char *p, int fl, ...) { REAL(open64) MODE(fl) return real(map(p, buf), fl, m); }
int openat(int fd, const char *p, int fl, ...) { REAL(openat) MODE(fl) return real(fd, map(p, buf), fl, m); }
int openat64(int fd, const char *p, int fl, ...) { REAL(openat64) MODE(fl) return real(fd, map(p, buf), fl, m); }
