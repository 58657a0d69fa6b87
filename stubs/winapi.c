/* Stand-in for the Windows DLL members that Wheel Maker declares (kernel32, user32, shell32),
 * built as libkernel32.so, libuser32.so and libshell32.so beside the program, where Mono loads
 * them in place of the Windows DLLs. It does the real work on this machine: system figures from
 * Linux, edit messages on the Windows Forms text box behind a handle (through the Mono embedding
 * API of the running mono program), and files or addresses opened with xdg-open. */
#include <stdint.h>
#include <stdio.h>
#include <string.h>
#include <unistd.h>
#include <spawn.h>
#include <sys/wait.h>
#include <mono/metadata/appdomain.h>
#include <mono/metadata/assembly.h>
#include <mono/metadata/class.h>
#include <mono/metadata/image.h>
#include <mono/metadata/object.h>

extern char **environ;

/* ---- kernel32: the structures as Windows lays them out, with pointer-sized fields ---- */
typedef struct {
    int16_t wProcessorArchitecture, wReserved;
    int32_t dwPageSize;
    void *lpMinimumApplicationAddress, *lpMaximumApplicationAddress;
    uintptr_t dwActiveProcessorMask;
    int32_t dwNumberOfProcessors, dwProcessorType, dwAllocationGranularity;
    int16_t wProcessorLevel, wProcessorRevision;
} SYSTEM_INFO;

typedef struct {
    int32_t dwLength, dwMemoryLoad;
    size_t dwTotalPhys, dwAvailPhys, dwTotalPageFile, dwAvailPageFile, dwTotalVirtual, dwAvailVirtual;
} MEMORYSTATUS;

typedef struct {
    int32_t dwLength, dwMemoryLoad;
    int64_t ullTotalPhys, ullAvailPhys, ullTotalPageFile, ullAvailPageFile;
    int64_t ullTotalVirtual, ullAvailVirtual, ullAvailExtendedVirtual;
} MEMORYSTATUSEX;

static int cpuinfo(const char *key)
{
    char line[256];
    int value = 0;
    size_t n = strlen(key);
    FILE *f = fopen("/proc/cpuinfo", "r");
    if (!f) return 0;
    while (fgets(line, sizeof line, f))
        if (strncmp(line, key, n) == 0 && (line[n] == ' ' || line[n] == '\t')) {
            sscanf(strchr(line, ':') + 1, "%d", &value);
            break;
        }
    fclose(f);
    return value;
}

void GetSystemInfo(SYSTEM_INFO *si)
{
    memset(si, 0, sizeof *si);
#if defined(__i386__) || defined(__x86_64__)
    si->wProcessorArchitecture = 0;             /* PROCESSOR_ARCHITECTURE_INTEL, as for a 32-bit program */
    si->dwProcessorType = 586;
#else
    si->wProcessorArchitecture = 5;             /* PROCESSOR_ARCHITECTURE_ARM */
#endif
    si->dwPageSize = (int32_t)sysconf(_SC_PAGESIZE);
    si->lpMinimumApplicationAddress = (void *)0x10000;
    si->lpMaximumApplicationAddress = (void *)(uintptr_t)(sizeof(void *) > 4 ? 0x7FFFFFFEFFFFULL : 0x7FFEFFFFULL);
    si->dwNumberOfProcessors = (int32_t)sysconf(_SC_NPROCESSORS_ONLN);
    si->dwActiveProcessorMask = si->dwNumberOfProcessors >= (int)(8 * sizeof(uintptr_t))
        ? UINTPTR_MAX : ((uintptr_t)1 << si->dwNumberOfProcessors) - 1;
    si->dwAllocationGranularity = 0x10000;
    si->wProcessorLevel = (int16_t)cpuinfo("cpu family");
    si->wProcessorRevision = (int16_t)((cpuinfo("model") << 8) | (cpuinfo("stepping") & 0xFF));
}

static long long meminfo(const char *key)
{
    char line[256];
    long long kb = 0;
    size_t n = strlen(key);
    FILE *f = fopen("/proc/meminfo", "r");
    if (!f) return 0;
    while (fgets(line, sizeof line, f))
        if (strncmp(line, key, n) == 0 && line[n] == ':') {
            sscanf(line + n + 1, "%lld", &kb);
            break;
        }
    fclose(f);
    return kb * 1024;
}

int GlobalMemoryStatusEx(MEMORYSTATUSEX *ms)
{
    long long pages = 0, unused;
    FILE *f = fopen("/proc/self/statm", "r");
    if (f) {
        if (fscanf(f, "%lld %lld", &pages, &unused) < 1) pages = 0;
        fclose(f);
    }
    ms->ullTotalPhys = meminfo("MemTotal");
    ms->ullAvailPhys = meminfo("MemAvailable");
    ms->dwMemoryLoad = ms->ullTotalPhys ? (int32_t)(100 - ms->ullAvailPhys * 100 / ms->ullTotalPhys) : 0;
    ms->ullTotalPageFile = ms->ullTotalPhys + meminfo("SwapTotal");
    ms->ullAvailPageFile = ms->ullAvailPhys + meminfo("SwapFree");
    ms->ullTotalVirtual = 1LL << 47;            /* user address space of a 64-bit process */
    ms->ullAvailVirtual = ms->ullTotalVirtual - pages * sysconf(_SC_PAGESIZE);
    ms->ullAvailExtendedVirtual = 0;
    return 1;
}

/* Windows caps the figures at 2 GB for a 32-bit program that is not large-address aware. */
static size_t cap(long long bytes) { return bytes > (long long)(SIZE_MAX >> 1) ? SIZE_MAX >> 1 : (size_t)bytes; }

void GlobalMemoryStatus(MEMORYSTATUS *ms)
{
    MEMORYSTATUSEX ex;
    GlobalMemoryStatusEx(&ex);
    ms->dwMemoryLoad = ex.dwMemoryLoad;
    ms->dwTotalPhys = cap(ex.ullTotalPhys);
    ms->dwAvailPhys = cap(ex.ullAvailPhys);
    ms->dwTotalPageFile = cap(ex.ullTotalPageFile);
    ms->dwAvailPageFile = cap(ex.ullAvailPageFile);
    ms->dwTotalVirtual = sizeof(size_t) > 4 ? ex.ullTotalVirtual : 0x7FFE0000;
    ms->dwAvailVirtual = ms->dwTotalVirtual - (ex.ullTotalVirtual - ex.ullAvailVirtual);
}

/* ---- user32 ---- */
#define EM_CANUNDO 0xC6
#define EM_UNDO    0xC7
#define WM_CUT     0x300
#define WM_COPY    0x301
#define WM_PASTE   0x302
#define WM_CLEAR   0x303
#define WM_UNDO    0x304

static MonoObject *call(MonoObject *obj, const char *name, void **args, int nargs)
{
    MonoClass *k;
    MonoObject *exc = NULL;
    for (k = mono_object_get_class(obj); k; k = mono_class_get_parent(k)) {
        MonoMethod *m = mono_class_get_method_from_name(k, name, nargs);
        if (m) return mono_runtime_invoke(m, obj, args, &exc);
    }
    return NULL;
}

static int can_undo(MonoObject *box)
{
    MonoObject *result = call(box, "get_CanUndo", NULL, 0);
    return result && *(MonoBoolean *)mono_object_unbox(result);
}

/* The handle belongs to a Windows Forms text box of this process: the message becomes the
 * matching call on it, as Windows' edit control would carry it out. */
int SendMessageA(int hwnd, int wMsg, int wParam, int *lParam)
{
    MonoImage *image = mono_image_loaded("System.Windows.Forms");
    MonoClass *control;
    MonoMethod *fromHandle;
    MonoObject *box;
    intptr_t handle = hwnd;
    void *args[1];

    (void)wParam; (void)lParam;
    if (!image) return 0;
    control = mono_class_from_name(image, "System.Windows.Forms", "Control");
    fromHandle = mono_class_get_method_from_name(control, "FromHandle", 1);
    args[0] = &handle;
    box = mono_runtime_invoke(fromHandle, NULL, args, NULL);
    if (!box) return 0;
    switch (wMsg) {
    case EM_CANUNDO:
        return can_undo(box);
    case EM_UNDO:
    case WM_UNDO:
        if (!can_undo(box)) return 0;
        call(box, "Undo", NULL, 0);
        return 1;
    case WM_CUT:   call(box, "Cut", NULL, 0);   return 0;
    case WM_COPY:  call(box, "Copy", NULL, 0);  return 0;
    case WM_PASTE: call(box, "Paste", NULL, 0); return 0;
    case WM_CLEAR:
        args[0] = mono_string_new(mono_domain_get(), "");
        call(box, "set_SelectedText", args, 1);
        return 0;
    }
    return 0;
}

/* There is no desktop window here: NULL, the handle that means "no owner window". */
int GetDesktopWindow(void) { return 0; }

/* ---- shell32 ---- */
#define SE_ERR_FNF     2
#define SE_ERR_NOASSOC 31

/* Opens the file or address with xdg-open. As Windows' shell does, an address that starts with
 * "www." and names no existing file is taken as a web address. Above 32 is success. */
int ShellExecuteA(int hwnd, const char *lpOperation, const char *lpFile, const char *lpParameters,
                  const char *lpDirectory, int nShowCmd)
{
    char target[4096];
    char *argv[3];
    pid_t pid;
    int status;

    (void)hwnd; (void)lpOperation; (void)lpParameters; (void)lpDirectory; (void)nShowCmd;
    if (!lpFile || !*lpFile) return SE_ERR_FNF;
    if (strncmp(lpFile, "www.", 4) == 0 && access(lpFile, F_OK) != 0)
        snprintf(target, sizeof target, "http://%s", lpFile);
    else
        snprintf(target, sizeof target, "%s", lpFile);
    argv[0] = "xdg-open";
    argv[1] = target;
    argv[2] = NULL;
    if (posix_spawnp(&pid, "xdg-open", NULL, NULL, argv, environ) != 0) return SE_ERR_NOASSOC;
    if (waitpid(pid, &status, 0) < 0 || !WIFEXITED(status)) return SE_ERR_NOASSOC;
    switch (WEXITSTATUS(status)) {
    case 0:  return 42;
    case 2:  return SE_ERR_FNF;
    default: return SE_ERR_NOASSOC;
    }
}
