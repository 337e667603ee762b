/* Stand-in for the modem lines (RTS, DTR, CTS...) of the WT-2000's USB serial adapter.
 * Preloaded (LD_PRELOAD) into the mono process that runs the program: Mono's SerialPort.Open
 * sets RTS and DTR through ioctl TIOCMGET/TIOCMSET, which the pseudo-terminal that socat makes
 * in place of the adapter refuses with ENOTTY. Where the kernel refuses these calls, this library
 * keeps the lines' state itself and answers with success; every other call goes to the kernel. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*kernel_ioctl)(int, unsigned long, void *);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!kernel_ioctl)
        kernel_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = kernel_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCMGET: *(int *)arg = lines; return 0;
        case TIOCMSET: lines = *(int *)arg; return 0;
        case TIOCMBIS: lines |= *(int *)arg; return 0;
        case TIOCMBIC: lines &= ~*(int *)arg; return 0;
        }
    }
    return result;
}
