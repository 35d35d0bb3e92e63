/* Part of the S2S device stand-in (stubs/S2SDevice), not of the program: an LD_PRELOAD library
   for Mono. Mono's SerialPort reads and sets the modem lines (TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC)
   when it opens a port and when DtrEnable/RtsEnable change; a pseudo-terminal has no modem lines,
   so those calls fail with ENOTTY ("Inappropriate ioctl for device"). Here they succeed instead:
   TIOCMGET answers with the lines a connected modem shows (CTS, DSR, CD), the setters do nothing.
   Every other call, and every call that succeeds on its own, is left to the C library.
   Build: gcc -shared -fPIC -o libptyshim.so ptyshim.c -ldl   Use: LD_PRELOAD=.../libptyshim.so mono ... */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real) real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, request, arg);
    if (r == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET ||
                                       request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET) *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
