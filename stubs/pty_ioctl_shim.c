/*
 * pty_ioctl_shim.c - LD_PRELOAD library that lets Mono's System.IO.Ports.SerialPort open a pseudo-terminal.
 *
 * Mono's SerialPort sets a custom baud rate through TIOCGSERIAL/TIOCSSERIAL (1,000,000 baud) and reads and sets the
 * modem lines through TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC (DTR, RTS). A pseudo-terminal refuses those requests with
 * ENOTTY, and Open fails. This library answers exactly those requests with success when the device refuses them
 * (a zeroed serial_struct; the modem lines DTR, RTS, CTS, DSR and CD on), and passes everything else through.
 * Real serial devices do not refuse them, so they are not affected. Used with the stand-in controller (see
 * stubs/PROTOCOL.md and stubs/ControllerStub/ControllerStub.vb).
 *
 * Build:  gcc -shared -fPIC -O2 -o stubs/bin/pty_ioctl_shim.so stubs/pty_ioctl_shim.c -ldl
 * Use:    LD_PRELOAD=$PWD/stubs/bin/pty_ioctl_shim.so mono <program>.exe
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <linux/serial.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...) = NULL;
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if (real_ioctl == NULL)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCGSERIAL:
            memset(arg, 0, sizeof(struct serial_struct));
            return 0;
        case TIOCMGET:
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
            return 0;
        case TIOCSSERIAL:
        case TIOCMSET:
        case TIOCMBIS:
        case TIOCMBIC:
            return 0;
        }
    }
    return r;
}
