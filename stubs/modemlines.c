/*
 * Stand-in for a USB serial adapter's modem lines, not real hardware. A pseudo-terminal answers
 * the modem-line ioctls with ENOTTY, so Mono's SerialPort cannot open it. Loaded with
 * LD_PRELOAD, this keeps the lines in a variable (CD, CTS and DSR up) wherever the real ioctl
 * fails that way for TIOCMGET, TIOCMSET, TIOCMBIS or TIOCMBIC; every other call passes through.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines = TIOCM_CD | TIOCM_CTS | TIOCM_DSR;

int ioctl(int fd, unsigned long request, ...)
{
	static int (*real)(int, unsigned long, ...);
	va_list ap;
	int *bits;
	int result;

	va_start(ap, request);
	bits = va_arg(ap, int *);
	va_end(ap);
	if (!real)
		real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
	result = real(fd, request, bits);
	if (result == -1 && errno == ENOTTY) {
		switch (request) {
		case TIOCMGET: *bits = lines; return 0;
		case TIOCMSET: lines = *bits; return 0;
		case TIOCMBIS: lines |= *bits; return 0;
		case TIOCMBIC: lines &= ~*bits; return 0;
		}
	}
	return result;
}
