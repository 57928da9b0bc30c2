/*
 * Win32 stand-in (native). The program Declares a few Win32 functions; under Mono they resolve
 * through the <dllmap> entries of src/App.config (user32, kernel32, shell32 -> libwin32.so).
 * Each does what the call means on this machine:
 *   LockWindowUpdate  succeeds (Windows Forms under Mono repaints on its own);
 *   Sleep             sleeps the calling thread;
 *   GetSystemDefaultLCID  the LCID of this machine's locale (LC_ALL / LC_NUMERIC / LANG);
 *   SetLocaleInfoA    reports success and changes nothing on the host;
 *   ShellExecuteA     opens the file with xdg-open, as the desktop would.
 *
 * Loaded with LD_PRELOAD, it also answers the modem-line ioctls (TIOCMGET, TIOCMSET, TIOCMBIS,
 * TIOCMBIC) on a pseudo-terminal: Mono 6.8's SerialPort.Open sets RTS/DTR through them, and a
 * pty answers ENOTTY, which Mono reports as 'Inappropriate ioctl for device'. On a pty the lines
 * are kept per descriptor here; on any other descriptor the real ioctl answers.
 * Likewise tcsetattr: a pty keeps baud, stop bits and PARODD but drops PARENB and any CSIZE but
 * CS8, and glibc then fails the call with EINVAL, so a port set to e/o parity or 7 data bits
 * cannot open. On a pty the parity switch is carried by INPCK and 7 data bits by ISTRIP (which
 * strips the 8th bit of what the program reads, as a 7-bit line does), and the call succeeds.
 * The device stand-in reads the program's line setting back from these flags.
 *
 * Build: gcc -shared -fPIC -O2 -Wl,-soname,libwin32.so -o libwin32.so win32.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <spawn.h>
#include <stdarg.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <termios.h>
#include <time.h>
#include <unistd.h>

extern char **environ;

/* user32: BOOL LockWindowUpdate(HWND). The Declare passes an IntPtr and returns an Integer. */
int LockWindowUpdate(void *hwndLock)
{
    (void)hwndLock;
    return 1;
}

/* kernel32: void Sleep(DWORD). The Declare passes an Integer. */
void Sleep(unsigned int dwMilliseconds)
{
    unsigned int ms = dwMilliseconds;
    struct timespec ts;
    ts.tv_sec = ms / 1000;
    ts.tv_nsec = (long)(ms % 1000) * 1000000L;
    while (nanosleep(&ts, &ts) == -1 && errno == EINTR)
        ;
}

/* kernel32: LCID GetSystemDefaultLCID(void), from this machine's locale name. */
int GetSystemDefaultLCID(void)
{
    static const struct { const char *name; int lcid; } table[] = {
        { "en_US", 0x0409 }, { "en_GB", 0x0809 }, { "zh_TW", 0x0404 }, { "zh_CN", 0x0804 },
        { "zh_HK", 0x0C04 }, { "ja_JP", 0x0411 }, { "ko_KR", 0x0412 }, { "de_DE", 0x0407 },
        { "fr_FR", 0x040C }, { "es_ES", 0x0C0A }, { "it_IT", 0x0410 }, { "ru_RU", 0x0419 },
    };
    const char *names[] = { "LC_ALL", "LC_NUMERIC", "LANG" };
    const char *loc = NULL;
    size_t i;
    for (i = 0; i < 3 && (loc == NULL || *loc == '\0'); i++)
        loc = getenv(names[i]);
    if (loc != NULL)
        for (i = 0; i < sizeof table / sizeof table[0]; i++)
            if (strncmp(loc, table[i].name, 5) == 0)
                return table[i].lcid;
    return 0x0409; /* C / POSIX locale: LOCALE_INVARIANT is not a system locale; en-US is */
}

/* kernel32: BOOL SetLocaleInfoA(LCID, LCTYPE, LPCSTR). The host's locale stays as it is. */
int SetLocaleInfoA(int Locale, int LCType, const char *lpLCData)
{
    (void)Locale; (void)LCType; (void)lpLCData;
    return 1;
}

/* shell32: HINSTANCE ShellExecuteA(HWND, LPCSTR op, LPCSTR file, LPCSTR params, LPCSTR dir, INT).
 * Returns a value above 32 on success, SE_ERR_FNF (2) or SE_ERR_NOASSOC (31) otherwise. */
long ShellExecuteA(void *hwnd, const char *lpOperation, const char *lpFile,
                   const char *lpParameters, const char *lpDirectory, int nShowCmd)
{
    char *argv[3];
    pid_t pid;
    (void)hwnd; (void)lpOperation; (void)lpParameters; (void)lpDirectory; (void)nShowCmd;
    if (lpFile == NULL || *lpFile == '\0')
        return 2;
    if (strstr(lpFile, "://") == NULL && access(lpFile, F_OK) != 0)
        return 2;
    argv[0] = "xdg-open";
    argv[1] = (char *)lpFile;
    argv[2] = NULL;
    if (posix_spawnp(&pid, "xdg-open", NULL, NULL, argv, environ) != 0)
        return 31;
    return 42;
}

/* ---- modem lines on a pseudo-terminal (LD_PRELOAD) ---- */

#define MAX_FD 4096
static int pty_lines[MAX_FD]; /* TIOCM_* bits + 1 once set, 0 = never set */

static int is_pty(int fd)
{
    struct stat st;
    unsigned int major;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
        return 0;
    major = (unsigned int)(st.st_rdev >> 8) & 0xfff;
    return (major >= 136 && major <= 143) /* Unix98 pty slaves */ || major == 5 /* ptmx */;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int rc, saved, lines;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (real_ioctl == NULL)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    rc = real_ioctl(fd, request, arg);
    if (rc != -1 || (errno != ENOTTY && errno != EINVAL) || fd < 0 || fd >= MAX_FD)
        return rc;
    if (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC)
        return rc;
    saved = errno;
    if (!is_pty(fd)) {
        errno = saved;
        return rc;
    }
    /* A line not yet set reads as the far end being ready: CTS, DSR and CD up. */
    lines = pty_lines[fd] ? pty_lines[fd] - 1 : (TIOCM_CTS | TIOCM_DSR | TIOCM_CD);
    switch (request) {
    case TIOCMGET: *(int *)arg = lines; return 0;
    case TIOCMSET: lines = *(int *)arg; break;
    case TIOCMBIS: lines |= *(int *)arg; break;
    case TIOCMBIC: lines &= ~*(int *)arg; break;
    }
    pty_lines[fd] = lines + 1;
    return 0;
}

int tcsetattr(int fd, int optional_actions, const struct termios *termios_p)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios t;

    if (real_tcsetattr == NULL)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    if (termios_p == NULL || !is_pty(fd))
        return real_tcsetattr(fd, optional_actions, termios_p);
    t = *termios_p;
    if (t.c_cflag & PARENB)
        t.c_iflag |= INPCK;
    else
        t.c_iflag &= ~INPCK;
    if ((t.c_cflag & CSIZE) == CS7)
        t.c_iflag |= ISTRIP;
    else
        t.c_iflag &= ~ISTRIP;
    t.c_cflag = (t.c_cflag & ~(PARENB | CSIZE)) | CS8;
    return real_tcsetattr(fd, optional_actions, &t);
}
