/*
 * morsetaste.c - stand-in for the Morse key on a serial port (MasterOfMorse test stub).
 *
 * The real key is wired to the CTS/DSR handshake lines of an RS-232 port; the program polls
 * SerialPort.CtsHolding / DsrHolding. This machine has no such port, so start.sh offers a
 * socat pty linked as /dev/ttyUSB<n>. A pty has no modem lines: ioctl(TIOCMGET/TIOCMSET/
 * TIOCMBIS/TIOCMBIC) fails there with ENOTTY, and Mono's SerialPort then throws (Open already
 * sets RTS, DtrEnable sets DTR, CtsHolding/DsrHolding read TIOCMGET).
 *
 * This LD_PRELOAD library wraps ioctl(): the real ioctl is always called first. Only when it
 * fails with ENOTTY, the request is one of the four modem-line requests and the fd is a pty
 * slave (char device, major 136..143), the wrapper answers itself:
 *   TIOCMSET/TIOCMBIS/TIOCMBIC  -> remembered (DTR/RTS as last set), return 0
 *   TIOCMGET                    -> DTR/RTS as last set, plus TIOCM_CTS|TIOCM_DSR while the key
 *                                  is down
 * Key state: first character of the file named by $MOM_TASTE ('1' = down, any other character
 * or missing file = up; an empty file keeps the previous state, it only occurs mid-write).
 * The file is read (open/read/close) on every TIOCMGET.
 * $MOM_TASTE_DEBUG=1 logs every answered request to stderr.
 *
 * Build: gcc -shared -fPIC -O2 -o libmorsetaste.so morsetaste.c -ldl
 * Use:   LD_PRELOAD=/path/libmorsetaste.so MOM_TASTE=/path/key mono MasterOfMorse.exe
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <sys/syscall.h>
#include <unistd.h>

typedef int (*ioctl_fn)(int, unsigned long, ...);

static ioctl_fn real_ioctl;
/* Output lines as last set by the program (shared by all fds; the program opens one port). */
static volatile int set_lines;

static int debug_on(void)
{
    static int dbg = -1;
    if (dbg < 0) {
        const char *d = getenv("MOM_TASTE_DEBUG");
        dbg = (d && *d && *d != '0') ? 1 : 0;
    }
    return dbg;
}

static int is_pty_slave(int fd)
{
    struct stat st;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
        return 0;
    unsigned int maj = major(st.st_rdev);
    return maj >= 136 && maj <= 143; /* UNIX98_PTY_SLAVE_MAJOR .. +7 */
}

/* Key state from the file. An empty file (a writer like `echo 1 > file` caught between
 * truncate and write) keeps the last state, so rewriting the same value never glitches. */
static int key_down(void)
{
    static int last;
    const char *path = getenv("MOM_TASTE");
    char c;
    if (!path || !*path)
        return last = 0;
    int fd = open(path, O_RDONLY | O_CLOEXEC);
    if (fd < 0)
        return last = 0;
    ssize_t n = read(fd, &c, 1);
    close(fd);
    if (n != 1)
        return last;
    return last = (c == '1');
}

int ioctl(int fd, unsigned long request, ...)
{
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);

    int saved_errno = errno;
    int ret;
    if (!real_ioctl)
        real_ioctl = (ioctl_fn)dlsym(RTLD_NEXT, "ioctl");
    if (real_ioctl)
        ret = real_ioctl(fd, request, arg);
    else
        ret = (int)syscall(SYS_ioctl, fd, request, arg);

    if (ret != -1 || errno != ENOTTY)
        return ret;
    if (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC)
        return ret;
    if (arg == NULL || !is_pty_slave(fd)) {
        errno = ENOTTY;
        return ret;
    }

    int *bits = (int *)arg;
    const int out_mask = TIOCM_DTR | TIOCM_RTS;
    switch (request) {
    case TIOCMSET: set_lines = *bits & out_mask; break;
    case TIOCMBIS: set_lines |= *bits & out_mask; break;
    case TIOCMBIC: set_lines &= ~(*bits & out_mask); break;
    case TIOCMGET: {
        int v = set_lines;
        if (key_down())
            v |= TIOCM_CTS | TIOCM_DSR;
        *bits = v;
        break;
    }
    }
    if (debug_on()) {
        const char *n = request == TIOCMGET ? "TIOCMGET" : request == TIOCMSET ? "TIOCMSET"
                      : request == TIOCMBIS ? "TIOCMBIS" : "TIOCMBIC";
        fprintf(stderr, "morsetaste: fd %d %s -> 0x%03x\n", fd, n, *bits);
    }
    errno = saved_errno;
    return 0;
}
