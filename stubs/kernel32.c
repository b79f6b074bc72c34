/* Stand-in for the Windows kernel32 functions the program calls (Windows' own library is not
   to be had here). Built to libkernel32.so beside App.exe, where Mono finds it for
   Lib "kernel32". Only these functions: INI read/write, the system folder, system info, memory, time. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <stdint.h>
#include <time.h>
#include <unistd.h>
#include <sys/sysinfo.h>

#define MAXLINES 4096
#define LINELEN 4096

static int read_lines(const char *file, char lines[][LINELEN])
{
    FILE *f = fopen(file, "r");
    int n = 0;
    if (!f) return 0;
    while (n < MAXLINES && fgets(lines[n], LINELEN, f)) {
        lines[n][strcspn(lines[n], "\r\n")] = 0;
        n++;
    }
    fclose(f);
    return n;
}

static char *trim(char *s)
{
    char *e;
    while (*s == ' ' || *s == '\t') s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == ' ' || e[-1] == '\t')) *--e = 0;
    return s;
}

/* True when the line is a section header: any one for a NULL name, else the named one. */
static int is_section(const char *line, const char *name)
{
    char buf[LINELEN], *p, *e;
    strcpy(buf, line);
    p = trim(buf);
    if (*p != '[' || !(e = strchr(p, ']'))) return 0;
    *e = 0;
    return name == NULL || strcasecmp(p + 1, name) == 0;
}

/* Key of a key=value line copied to key; the value's offset, or -1. */
static int split_key(const char *line, char *key)
{
    const char *eq = strchr(line, '=');
    if (!eq) return -1;
    memcpy(key, line, eq - line);
    key[eq - line] = 0;
    strcpy(key, trim(key));
    return (int)(eq - line) + 1;
}

static int copy_out(char *out, int size, const char *value)
{
    int n = (int)strlen(value);
    if (size <= 0) return 0;
    if (n > size - 1) n = size - 1;
    memcpy(out, value, n);
    out[n] = 0;
    return n;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *out, int size, const char *file)
{
    static char lines[MAXLINES][LINELEN];
    char k[LINELEN], val[LINELEN];
    int n = read_lines(file, lines), i, off, in = 0;
    for (i = 0; i < n; i++) {
        if (is_section(lines[i], NULL)) { in = app && is_section(lines[i], app); continue; }
        if (!in || !key || (off = split_key(lines[i], k)) < 0 || strcasecmp(k, key) != 0) continue;
        strcpy(val, lines[i] + off);
        return copy_out(out, size, trim(val));
    }
    return copy_out(out, size, def ? def : "");
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    static char lines[MAXLINES][LINELEN];
    char k[LINELEN];
    int n = read_lines(file, lines), i, start = -1, end = n, done = 0;
    FILE *f;
    if (!app) return 0;
    for (i = 0; i < n; i++) {
        if (is_section(lines[i], NULL)) {
            if (start >= 0) { end = i; break; }
            if (is_section(lines[i], app)) start = i;
        }
    }
    if (!(f = fopen(file, "w"))) return 0;
    for (i = 0; i < n; i++) {
        int inside = start >= 0 && i > start && i < end;
        if (start >= 0 && !key && i >= start && i < end) continue;
        if (inside && key && split_key(lines[i], k) >= 0 && strcasecmp(k, key) == 0) {
            if (value) fprintf(f, "%s=%s\n", key, value);
            done = 1;
            continue;
        }
        if (i == end && key && value && !done) { fprintf(f, "%s=%s\n", key, value); done = 1; }
        fprintf(f, "%s\n", lines[i]);
    }
    if (key && value && !done) {
        if (start < 0) fprintf(f, "[%s]\n", app);
        fprintf(f, "%s=%s\n", key, value);
    }
    fclose(f);
    return 1;
}

void GetSystemDirectory(char *out, int count)
{
    copy_out(out, count, "C:\\Windows\\system32");
}

/* Ten 32-bit fields, as the program's CPU_INFO declares them. */
void GetSystemInfo(uint32_t *info)
{
    memset(info, 0, 10 * sizeof(uint32_t));
    info[1] = (uint32_t)sysconf(_SC_PAGESIZE);
    info[5] = (uint32_t)sysconf(_SC_NPROCESSORS_ONLN);
    info[7] = 65536;
}

static uint32_t cap(unsigned long long v)
{
    return v > 0xFFFFFFFFull ? 0xFFFFFFFFu : (uint32_t)v;
}

/* MEMORYSTATUS: eight 32-bit fields; sizes past 4 GB are capped, as on Windows. */
void GlobalMemoryStatus(uint32_t *m)
{
    struct sysinfo s;
    unsigned long long total, avail;
    sysinfo(&s);
    total = (unsigned long long)s.totalram * s.mem_unit;
    avail = ((unsigned long long)s.freeram + s.bufferram) * s.mem_unit;
    m[0] = 32;
    m[1] = total ? (uint32_t)((total - avail) * 100 / total) : 0;
    m[2] = cap(total);
    m[3] = cap(avail);
    m[4] = cap(total + (unsigned long long)s.totalswap * s.mem_unit);
    m[5] = cap(avail + (unsigned long long)s.freeswap * s.mem_unit);
    m[6] = 0x7FFE0000u;
    m[7] = 0x7FFE0000u;
}

/* SYSTEMTIME in UTC. */
void GetSystemTime(uint16_t *t)
{
    struct timespec ts;
    struct tm g;
    clock_gettime(CLOCK_REALTIME, &ts);
    gmtime_r(&ts.tv_sec, &g);
    t[0] = g.tm_year + 1900; t[1] = g.tm_mon + 1; t[2] = g.tm_wday; t[3] = g.tm_mday;
    t[4] = g.tm_hour; t[5] = g.tm_min; t[6] = g.tm_sec; t[7] = ts.tv_nsec / 1000000;
}
