/*
 * Stand-in for the Windows DLLs the program declares (kernel32, wininet.dll, winspool.drv), which do not exist
 * on Linux. Mono maps them here with <dllmap> in the program's .config. Only the functions the code declares,
 * each doing its work on Linux:
 *   kernel32:     CreateProcessA, WaitForSingleObject, GetExitCodeProcess, CloseHandle, GetVersionExA
 *   wininet.dll:  InternetGetConnectedState
 *   winspool.drv: OpenPrinterA, StartDocPrinterA, StartPagePrinter, WritePrinter, EndPagePrinter,
 *                 EndDocPrinter, ClosePrinter
 * Handles are 32-bit integers, as the declarations take them.
 * Printers: the print folder (env LODGE_PRINT_DIR, else ./printer) holds one folder per printer; raw bytes sent
 * to a printer are appended to the spool file "raw.prn" in its folder.
 */
#define _GNU_SOURCE
#include <errno.h>
#include <fcntl.h>
#include <ifaddrs.h>
#include <limits.h>
#include <net/if.h>
#include <pthread.h>
#include <signal.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/types.h>
#include <sys/utsname.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>

#define STILL_ACTIVE 259
#define WAIT_OBJECT_0 0
#define WAIT_TIMEOUT 0x102
#define WAIT_FAILED 0xFFFFFFFF
#define INFINITE 0xFFFFFFFF
#define INTERNET_CONNECTION_LAN 0x02

typedef struct {
    int32_t hProcess;
    int32_t hThread;
    int32_t dwProcessId;
    int32_t dwThreadId;
} PROCESS_INFORMATION;

typedef struct {
    int32_t dwOSVersionInfoSize;
    int32_t dwMajorVersion;
    int32_t dwMinorVersion;
    int32_t dwBuildNumber;
    int32_t dwPlatformId;
    char szCSDVersion[128];
} OSVERSIONINFOA;

/* ---- handles ---- */

enum { H_FREE, H_PROCESS, H_THREAD, H_PRINTER };

typedef struct {
    int kind;
    pid_t pid;
    int exited;
    int status;
    char *printer;      /* printer folder */
    FILE *spool;
} HANDLE_ENTRY;

#define MAX_HANDLES 256
static HANDLE_ENTRY handles[MAX_HANDLES];
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

/* Handle values are 4, 8, 12 ... as on Windows (never 0). */
static int new_handle(int kind)
{
    for (int i = 0; i < MAX_HANDLES; i++)
        if (handles[i].kind == H_FREE) {
            memset(&handles[i], 0, sizeof handles[i]);
            handles[i].kind = kind;
            return (i + 1) * 4;
        }
    return 0;
}

static HANDLE_ENTRY *get_handle(int h, int kind)
{
    if (h <= 0 || h % 4 != 0 || h / 4 > MAX_HANDLES) return NULL;
    HANDLE_ENTRY *e = &handles[h / 4 - 1];
    return e->kind == kind ? e : NULL;
}

/* ---- kernel32: processes ---- */

/* Windows command line rules (as CommandLineToArgv): blanks split, "..." groups, \" is a quote. */
static char **split_command_line(const char *s, int *argc)
{
    char **argv = calloc(strlen(s) / 2 + 2, sizeof(char *));
    char *buf = malloc(strlen(s) + 1);
    int n = 0;
    while (*s) {
        while (*s == ' ' || *s == '\t') s++;
        if (!*s) break;
        char *out = buf;
        int quoted = 0;
        while (*s && (quoted || (*s != ' ' && *s != '\t'))) {
            if (*s == '\\') {
                int k = 0;
                while (s[k] == '\\') k++;
                if (s[k] == '"') {
                    for (int j = 0; j < k / 2; j++) *out++ = '\\';
                    if (k % 2) { *out++ = '"'; s += k + 1; } else s += k;
                } else {
                    for (int j = 0; j < k; j++) *out++ = '\\';
                    s += k;
                }
            } else if (*s == '"') {
                if (quoted && s[1] == '"') { *out++ = '"'; s += 2; }
                else { quoted = !quoted; s++; }
            } else *out++ = *s++;
        }
        *out = 0;
        argv[n++] = strdup(buf);
    }
    free(buf);
    argv[n] = NULL;
    *argc = n;
    return argv;
}

/* A Windows path as a path here: as Mono's System.IO reads it, a name in the working folder, so that the program
   and the processes it starts find the same files ("c:\4Lodge\quadavia.exe" is one file name there). */
static char *map_path(const char *p)
{
    return strdup(p);
}

static int is_file(const char *p)
{
    struct stat st;
    return stat(p, &st) == 0 && S_ISREG(st.st_mode);
}

/* The program of a command line, searched the Windows way: a name without an extension gets ".exe"; a name
   without a folder is looked for in the current folder, then along PATH. */
static char *find_program(const char *name, const char *dir)
{
    char *mapped = map_path(name);
    const char *base = strrchr(mapped, '/') ? strrchr(mapped, '/') + 1 : mapped;
    char *candidates[2];
    int nc = 0;
    if (!strchr(base, '.')) asprintf(&candidates[nc++], "%s.exe", mapped);
    candidates[nc++] = strdup(mapped);
    free(mapped);
    char *found = NULL;
    for (int i = 0; i < nc && !found; i++) {
        char *c = candidates[i];
        if (strchr(c, '/')) {
            if (c[0] != '/' && dir) { char *t; asprintf(&t, "%s/%s", dir, c); if (is_file(t)) found = t; else free(t); }
            else if (is_file(c)) found = strdup(c);
            continue;
        }
        char *t;
        asprintf(&t, "%s/%s", dir ? dir : ".", c);
        if (is_file(t)) { found = t; continue; }
        free(t);
        const char *path = getenv("PATH");
        while (path && *path && !found) {
            const char *end = strchr(path, ':');
            size_t len = end ? (size_t)(end - path) : strlen(path);
            asprintf(&t, "%.*s/%s", (int)len, path, c);
            if (is_file(t) && access(t, X_OK) == 0) found = t; else free(t);
            path = end ? end + 1 : NULL;
        }
    }
    for (int i = 0; i < nc; i++) free(candidates[i]);
    return found;
}

int CreateProcessA(const char *lpApplicationName, const char *lpCommandLine, int32_t lpProcessAttributes,
                   int32_t lpThreadAttributes, int32_t bInheritHandles, int32_t dwCreationFlags,
                   int32_t lpEnvironment, const char *lpCurrentDirectory, void *lpStartupInfo,
                   PROCESS_INFORMATION *lpProcessInformation)
{
    (void)lpProcessAttributes; (void)lpThreadAttributes; (void)bInheritHandles; (void)dwCreationFlags;
    (void)lpEnvironment; (void)lpStartupInfo;
    /* "" stands for an absent string (Mono cannot pass Nothing through a VB Declare's ByVal String) */
    if (lpApplicationName && !*lpApplicationName) lpApplicationName = NULL;
    if (lpCurrentDirectory && !*lpCurrentDirectory) lpCurrentDirectory = NULL;
    int argc = 0;
    char **argv = split_command_line(lpCommandLine ? lpCommandLine : "", &argc);
    if (argc == 0 && !lpApplicationName) { errno = ENOENT; return 0; }
    char *dir = lpCurrentDirectory ? map_path(lpCurrentDirectory) : NULL;
    char *program = find_program(lpApplicationName ? lpApplicationName : argv[0], dir);
    if (!program) { free(dir); errno = ENOENT; return 0; }
    if (argc == 0) { argv[0] = strdup(program); argv[1] = NULL; }

    pid_t pid = fork();
    if (pid < 0) { free(dir); free(program); return 0; }
    if (pid == 0) {
        if (dir && chdir(dir) != 0) _exit(127);
        signal(SIGPIPE, SIG_DFL);
        execv(program, argv);
        if (errno == ENOEXEC) {
            /* a script without #! line: the shell runs it */
            char **sh = calloc(argc + 2, sizeof(char *));
            sh[0] = "/bin/sh";
            sh[1] = program;
            for (int i = 1; i < argc; i++) sh[i + 1] = argv[i];
            execv("/bin/sh", sh);
        }
        _exit(127);
    }
    free(dir);
    free(program);
    for (int i = 0; i < argc; i++) free(argv[i]);
    free(argv);

    pthread_mutex_lock(&lock);
    int hp = new_handle(H_PROCESS);
    int ht = new_handle(H_THREAD);
    HANDLE_ENTRY *p = get_handle(hp, H_PROCESS), *t = get_handle(ht, H_THREAD);
    p->pid = t->pid = pid;
    pthread_mutex_unlock(&lock);
    lpProcessInformation->hProcess = hp;
    lpProcessInformation->hThread = ht;
    lpProcessInformation->dwProcessId = pid;
    lpProcessInformation->dwThreadId = pid;
    return 1;
}

/* Reaps the child if it has ended (blocking when wait is set); the caller holds the lock. */
static void poll_process(HANDLE_ENTRY *p, int wait)
{
    if (p->exited) return;
    int status;
    pid_t r = waitpid(p->pid, &status, wait ? 0 : WNOHANG);
    if (r == p->pid) { p->exited = 1; p->status = status; }
    else if (r < 0 && errno == ECHILD) { p->exited = 1; p->status = 0; }
}

uint32_t WaitForSingleObject(int32_t hHandle, uint32_t dwMilliseconds)
{
    struct timespec start, now;
    clock_gettime(CLOCK_MONOTONIC, &start);
    for (;;) {
        pthread_mutex_lock(&lock);
        HANDLE_ENTRY *p = get_handle(hHandle, H_PROCESS);
        if (!p) { pthread_mutex_unlock(&lock); errno = EBADF; return WAIT_FAILED; }
        poll_process(p, 0);
        int done = p->exited;
        pthread_mutex_unlock(&lock);
        if (done) return WAIT_OBJECT_0;
        clock_gettime(CLOCK_MONOTONIC, &now);
        long elapsed = (now.tv_sec - start.tv_sec) * 1000 + (now.tv_nsec - start.tv_nsec) / 1000000;
        if (dwMilliseconds != INFINITE && elapsed >= (long)dwMilliseconds) return WAIT_TIMEOUT;
        usleep(1000);
    }
}

int GetExitCodeProcess(int32_t hProcess, int32_t *lpExitCode)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *p = get_handle(hProcess, H_PROCESS);
    if (!p) { pthread_mutex_unlock(&lock); errno = EBADF; return 0; }
    poll_process(p, 0);
    if (!p->exited) *lpExitCode = STILL_ACTIVE;
    else if (WIFEXITED(p->status)) *lpExitCode = WEXITSTATUS(p->status);
    else *lpExitCode = 128 + WTERMSIG(p->status);
    pthread_mutex_unlock(&lock);
    return 1;
}

/* A process still running when its handle closes is reaped by a thread, so it leaves no zombie. */
static void *reaper(void *arg)
{
    waitpid((pid_t)(intptr_t)arg, NULL, 0);
    return NULL;
}

int CloseHandle(int32_t hObject)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hObject, H_PROCESS);
    if (e) {
        poll_process(e, 0);
        if (!e->exited) {
            pthread_t t;
            if (pthread_create(&t, NULL, reaper, (void *)(intptr_t)e->pid) == 0) pthread_detach(t);
        }
    } else e = get_handle(hObject, H_THREAD);
    if (!e) { pthread_mutex_unlock(&lock); errno = EBADF; return 0; }
    e->kind = H_FREE;
    pthread_mutex_unlock(&lock);
    return 1;
}

int GetVersionExA(OSVERSIONINFOA *info)
{
    if (info->dwOSVersionInfoSize < (int32_t)sizeof(OSVERSIONINFOA)) { errno = EINVAL; return 0; }
    struct utsname u;
    if (uname(&u) != 0) return 0;
    int major = 0, minor = 0, build = 0;
    sscanf(u.release, "%d.%d.%d", &major, &minor, &build);
    info->dwMajorVersion = major;
    info->dwMinorVersion = minor;
    info->dwBuildNumber = build;
    info->dwPlatformId = 2; /* VER_PLATFORM_WIN32_NT */
    memset(info->szCSDVersion, 0, sizeof info->szCSDVersion); /* no service pack */
    return 1;
}

/* ---- wininet.dll ---- */

/* Connected when some interface other than loopback is up and running and has an address. */
int InternetGetConnectedState(int32_t *lpdwFlags, int32_t dwReserved)
{
    (void)dwReserved;
    struct ifaddrs *list, *a;
    int connected = 0;
    if (getifaddrs(&list) == 0) {
        for (a = list; a; a = a->ifa_next) {
            if (!a->ifa_addr || (a->ifa_addr->sa_family != AF_INET && a->ifa_addr->sa_family != AF_INET6)) continue;
            if ((a->ifa_flags & IFF_LOOPBACK) || !(a->ifa_flags & IFF_UP) || !(a->ifa_flags & IFF_RUNNING)) continue;
            connected = 1;
            break;
        }
        freeifaddrs(list);
    }
    if (lpdwFlags) *lpdwFlags = connected ? INTERNET_CONNECTION_LAN : 0;
    return connected;
}

/* ---- winspool.drv ---- */

static char *printer_folder(const char *name)
{
    const char *dir = getenv("LODGE_PRINT_DIR");
    char *r;
    if (dir && *dir) asprintf(&r, "%s/%s", dir, name);
    else asprintf(&r, "printer/%s", name);
    return r;
}

int OpenPrinterA(char *pPrinterName, int32_t *phPrinter, int32_t pDefault)
{
    (void)pDefault;
    struct stat st;
    if (!pPrinterName || !*pPrinterName || strchr(pPrinterName, '/')) { errno = ENOENT; return 0; }
    char *folder = printer_folder(pPrinterName);
    if (stat(folder, &st) != 0 || !S_ISDIR(st.st_mode)) { free(folder); errno = ENOENT; return 0; }
    pthread_mutex_lock(&lock);
    int h = new_handle(H_PRINTER);
    if (h) get_handle(h, H_PRINTER)->printer = folder; else free(folder);
    pthread_mutex_unlock(&lock);
    *phPrinter = h;
    return h != 0;
}

int StartDocPrinterA(int32_t hPrinter, int32_t Level, void *pDocInfo)
{
    (void)Level; (void)pDocInfo;
    static int job = 0;
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hPrinter, H_PRINTER);
    if (!e || e->spool) { pthread_mutex_unlock(&lock); errno = EBADF; return 0; }
    char *file;
    asprintf(&file, "%s/raw.prn", e->printer);
    e->spool = fopen(file, "ab");
    free(file);
    int r = e->spool ? ++job : 0;
    pthread_mutex_unlock(&lock);
    return r;
}

int StartPagePrinter(int32_t hPrinter)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hPrinter, H_PRINTER);
    int r = e && e->spool;
    pthread_mutex_unlock(&lock);
    return r;
}

int WritePrinter(int32_t hPrinter, const void *pBuf, int32_t cdBuf, int32_t *pcWritten)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hPrinter, H_PRINTER);
    size_t n = 0;
    if (e && e->spool && cdBuf > 0) n = fwrite(pBuf, 1, (size_t)cdBuf, e->spool);
    pthread_mutex_unlock(&lock);
    if (pcWritten) *pcWritten = (int32_t)n;
    return e && e->spool && (cdBuf <= 0 || n == (size_t)cdBuf);
}

int EndPagePrinter(int32_t hPrinter)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hPrinter, H_PRINTER);
    int r = e && e->spool && fflush(e->spool) == 0;
    pthread_mutex_unlock(&lock);
    return r;
}

static void close_printer_entry(HANDLE_ENTRY *e)
{
    if (e->spool) { fclose(e->spool); e->spool = NULL; }
}

int EndDocPrinter(int32_t hPrinter)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hPrinter, H_PRINTER);
    int r = e && e->spool;
    if (r) close_printer_entry(e);
    pthread_mutex_unlock(&lock);
    return r;
}

int ClosePrinter(int32_t hPrinter)
{
    pthread_mutex_lock(&lock);
    HANDLE_ENTRY *e = get_handle(hPrinter, H_PRINTER);
    if (e) {
        close_printer_entry(e);
        free(e->printer);
        e->kind = H_FREE;
    }
    pthread_mutex_unlock(&lock);
    return e != NULL;
}
