/*
 * PtySerial - a stand-in for the modem-control lines (DTR, RTS, CTS, DSR, CD) of a serial port, for
 * PTYs made by socat that play a serial device (GSM modem, weight indicator) under Mono.
 *
 * Mono's SerialPort sets DTR and RTS with ioctl(TIOCMGET/TIOCMSET) when it opens a port; a PTY has no
 * such lines and answers ENOTTY, so Open fails with "Inappropriate ioctl for device". Loaded with
 * LD_PRELOAD, this library passes every ioctl on; only when a TIOCM* request fails with ENOTTY or
 * EINVAL it keeps the line state itself (CTS, DSR and CD read as on) and reports success.
 *
 * Build: make -C stubs/PtySerial        Use: LD_PRELOAD=stubs/PtySerial/bin/libptyserial.so mono ...
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, req);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, req, arg);
    if (rc == -1 && (errno == ENOTTY || errno == EINVAL) && arg) {
        int *v = (int *)arg;
        switch (req) {
        case TIOCMGET: *v = lines; return 0;
        case TIOCMSET: lines = *v; return 0;
        case TIOCMBIS: lines |= *v; return 0;
        case TIOCMBIC: lines &= ~*v; return 0;
        }
    }
    return rc;
}
