/* Part of the GSM modem stand-in (stubs/Modem): a pseudo-terminal has no modem-control lines, and Mono's
   SerialPort asks for them when it opens a port. Loaded with LD_PRELOAD, this answers those requests as a
   serial port with CTS/DSR/CD up would, so the program's own SerialPort code opens the stand-in's pty. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
int ioctl(int fd, unsigned long req, ...) {
  static int (*real)(int, unsigned long, ...);
  va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
  if (!real) real = dlsym(RTLD_NEXT, "ioctl");
  int r = real(fd, req, arg);
  if (r == -1 && errno == ENOTTY && (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
    if (req == TIOCMGET) *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
    return 0;
  }
  return r;
}
