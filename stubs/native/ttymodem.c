/*
 * Stand-in for the modem lines (RTS/CTS, DTR/DSR/CD) of a real serial cable.
 *
 * LD_PRELOAD library. The serial ports of the stand-ins are pseudo-terminal pairs made by socat:
 * the program opens /dev/NAME, the device program opens $TTYMODEM_DIR/NAME (both are socat links).
 * Linux ptys refuse TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC, so Mono's SerialPort (libMonoPosixHelper
 * set_attributes, set_signal, get_signals) cannot open them nor read CtsHolding. For a pty this
 * library answers those requests itself: each side's RTS/DTR are kept in the file
 * $TTYMODEM_DIR/NAME.host or $TTYMODEM_DIR/NAME.dev (TIOCM_* bits as a decimal number), and each
 * side reads the other's RTS as its CTS and the other's DTR as its DSR and CD, as on a null-modem
 * cable. A pty with no such link keeps its lines in memory and sees no peer.
 *
 * A USB serial adapter takes baud rates that termios has no constant for (76800): Mono sets them
 * through TIOCGSERIAL/TIOCSSERIAL, which a pty refuses; for a pty these succeed, as the rate of a
 * pty means nothing.
 *
 * It also gives a pty the zero-count read of a Windows serial port: Mono's SerialPort.Read polls
 * before it reads, with no time limit by default, so ReadExisting (and Read of BytesToRead) on an
 * empty port waits for the next byte instead of returning nothing. A poll with no time limit on an
 * empty pty opened non-blocking (as SerialPort opens it) reports it readable at once; a read of
 * zero bytes then returns 0, and a read of more bytes that finds nothing waits for data there as
 * the poll would have.
 */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <limits.h>
#include <linux/serial.h>
#include <poll.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <unistd.h>

#define OUT_BITS (TIOCM_RTS | TIOCM_DTR)

static int (*real_ioctl)(int, unsigned long, ...);
static int (*real_poll)(struct pollfd *, nfds_t, int);
static ssize_t (*real_read)(int, void *, size_t);
static int local_bits[1024];
static unsigned char polled_empty[1024];

static const char *state_dir(void)
{
    const char *d = getenv("TTYMODEM_DIR");
    return (d && *d) ? d : "/tmp/ttymodem";
}

static int is_pty_slave(int fd)
{
    struct stat st;
    /* Unix98 pty slaves have majors 136..143 */
    return fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

static int same_target(const char *link, const char *target)
{
    char buf[PATH_MAX];
    ssize_t n = readlink(link, buf, sizeof buf - 1);
    if (n <= 0) return 0;
    buf[n] = 0;
    return strcmp(buf, target) == 0;
}

/* Finds the file of this fd's own lines and of the peer's; 0 when the pty is not a known link. */
static int find_files(int fd, char *own, char *peer)
{
    char fdpath[64], pts[PATH_MAX], path[PATH_MAX];
    const char *dir = state_dir();
    struct dirent *e;
    DIR *d;
    ssize_t n;
    int found = 0;

    snprintf(fdpath, sizeof fdpath, "/proc/self/fd/%d", fd);
    n = readlink(fdpath, pts, sizeof pts - 1);
    if (n <= 0) return 0;
    pts[n] = 0;
    if (!(d = opendir(dir))) return 0;
    while (!found && (e = readdir(d))) {
        if (e->d_name[0] == '.' || strchr(e->d_name, '.')) continue;
        snprintf(path, sizeof path, "%s/%s", dir, e->d_name);
        if (same_target(path, pts)) {
            snprintf(own, PATH_MAX, "%s/%s.dev", dir, e->d_name);
            snprintf(peer, PATH_MAX, "%s/%s.host", dir, e->d_name);
            found = 1;
        } else {
            snprintf(path, sizeof path, "/dev/%s", e->d_name);
            if (same_target(path, pts)) {
                snprintf(own, PATH_MAX, "%s/%s.host", dir, e->d_name);
                snprintf(peer, PATH_MAX, "%s/%s.dev", dir, e->d_name);
                found = 1;
            }
        }
    }
    closedir(d);
    return found;
}

static int read_bits(const char *file)
{
    char buf[32];
    int f = open(file, O_RDONLY), n;
    if (f < 0) return 0;
    n = read(f, buf, sizeof buf - 1);
    close(f);
    if (n <= 0) return 0;
    buf[n] = 0;
    return atoi(buf) & OUT_BITS;
}

static void write_bits(const char *file, int bits)
{
    char tmp[PATH_MAX + 16], buf[32];
    int f, n;
    snprintf(tmp, sizeof tmp, "%s.%d", file, (int)getpid());
    if ((f = open(tmp, O_WRONLY | O_CREAT | O_TRUNC, 0666)) < 0) return;
    n = snprintf(buf, sizeof buf, "%d\n", bits & OUT_BITS);
    if (write(f, buf, n) != n) { close(f); unlink(tmp); return; }
    close(f);
    rename(tmp, file);
}

static int modem_ioctl(int fd, unsigned long req, int *arg)
{
    char own[PATH_MAX], peer[PATH_MAX];
    int linked = find_files(fd, own, peer);
    int bits = linked ? read_bits(own) : (fd >= 0 && fd < 1024 ? local_bits[fd] : 0);
    int p;

    if (!arg) { errno = EFAULT; return -1; }
    switch (req) {
    case TIOCMGET:
        p = linked ? read_bits(peer) : 0;
        *arg = bits | ((p & TIOCM_RTS) ? TIOCM_CTS : 0) | ((p & TIOCM_DTR) ? (TIOCM_DSR | TIOCM_CD) : 0);
        return 0;
    case TIOCMSET: bits = *arg; break;
    case TIOCMBIS: bits |= *arg; break;
    case TIOCMBIC: bits &= ~*arg; break;
    }
    if (linked) write_bits(own, bits);
    else if (fd >= 0 && fd < 1024) local_bits[fd] = bits & OUT_BITS;
    return 0;
}

int ioctl(int fd, unsigned long req, ...)
{
    va_list ap;
    void *arg;
    int r, err;

    va_start(ap, req);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real_ioctl(fd, req, arg);
    if (r == -1 && (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
        err = errno;
        if ((err == ENOTTY || err == EINVAL) && is_pty_slave(fd)) return modem_ioctl(fd, req, (int *)arg);
        errno = err;
    }
    if (r == -1 && (req == TIOCGSERIAL || req == TIOCSSERIAL) && errno == ENOTTY && is_pty_slave(fd)) {
        /* Custom baud rate: the serial settings are read as zeros and the divisor set is dropped. */
        if (req == TIOCGSERIAL) memset(arg, 0, sizeof(struct serial_struct));
        return 0;
    }
    return r;
}

int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    int avail = 0;

    if (!real_poll) real_poll = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    if (nfds == 1 && timeout < 0 && fds[0].events == POLLIN && fds[0].fd >= 0 && fds[0].fd < 1024
        && (fcntl(fds[0].fd, F_GETFL) & O_NONBLOCK) && is_pty_slave(fds[0].fd)
        && real_ioctl(fds[0].fd, FIONREAD, &avail) == 0 && avail == 0) {
        polled_empty[fds[0].fd] = 1;
        fds[0].revents = POLLIN;
        return 1;
    }
    return real_poll(fds, nfds, timeout);
}

ssize_t read(int fd, void *buf, size_t count)
{
    struct pollfd p;
    ssize_t r;

    if (!real_read) real_read = (ssize_t (*)(int, void *, size_t))dlsym(RTLD_NEXT, "read");
    if (!real_poll) real_poll = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    r = real_read(fd, buf, count);
    if (fd >= 0 && fd < 1024 && polled_empty[fd]) {
        polled_empty[fd] = 0;
        if (r < 0 && errno == EAGAIN && count > 0) {
            p.fd = fd;
            p.events = POLLIN;
            p.revents = 0;
            while (real_poll(&p, 1, -1) < 0 && errno == EINTR) ;
            r = real_read(fd, buf, count);
        }
    }
    return r;
}
