/* Stand-in for a serial cable's modem lines: lets Mono's SerialPort open a pseudo-terminal.
 *
 * Mono's SerialPort.Open sets DTR/RTS through the modem-control ioctls TIOCMGET/TIOCMSET/
 * TIOCMBIS/TIOCMBIC, which fail with ENOTTY (EINVAL on old kernels) on a pty, so the open fails.
 * Preloaded (LD_PRELOAD=.../libptyserial.so), this wraps ioctl(): when one of these four fails on
 * a pty slave (/dev/pts/N, Unix98 majors 136-143), it reports success, and TIOCMGET gives
 * DSR|CTS|CD as a cable with the other end present would. Every other call passes through.
 *
 * Build: gcc -shared -fPIC -O2 -o stubs/ptyserial/libptyserial.so stubs/ptyserial/ptyserial.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    struct stat st;
    int saved = errno, rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && (errno == ENOTTY || errno == EINVAL)
        && (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)
        && fstat(fd, &st) == 0 && S_ISCHR(st.st_mode)
        && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143) {
        if (request == TIOCMGET)
            *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;
        errno = saved;
        return 0;
    }
    return rc;
}
