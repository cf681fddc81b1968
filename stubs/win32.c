/*
 * Stand-in for the Windows system DLLs that src/Native.vb declares (winmm.dll, User32.dll,
 * kernel32.dll), so that the program runs under Mono on Linux. The build compiles this file into
 * libwinmm.so, libUser32.so and libkernel32.so beside the .exe. It is not the Windows code:
 * timeGetTime is a millisecond counter, GetDC hands back the window handle (the camera stand-in
 * draws on that window), and the profile functions read and write plain INI files.
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>
#include <time.h>

unsigned int timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (unsigned int)((unsigned long long)ts.tv_sec * 1000u + ts.tv_nsec / 1000000);
}

unsigned int timeBeginPeriod(unsigned int period) { (void)period; return 0; }
unsigned int timeEndPeriod(unsigned int period) { (void)period; return 0; }

void *GetDC(void *hWnd) { return hWnd; }
int ReleaseDC(void *hWnd, void *hDC) { (void)hWnd; (void)hDC; return 1; }
int SetWindowPos(void *hWnd, void *after, int x, int y, int cx, int cy, unsigned int flags)
{
    (void)hWnd; (void)after; (void)x; (void)y; (void)cx; (void)cy; (void)flags;
    return 1;
}

/* The INI file as lines in memory. */
typedef struct { char **lines; int count; } Ini;

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = '\0';
    return s;
}

static void ini_load(Ini *ini, const char *fileName)
{
    char buf[4096];
    FILE *f = fopen(fileName, "r");
    ini->lines = NULL;
    ini->count = 0;
    if (!f) return;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = '\0';
        ini->lines = realloc(ini->lines, sizeof(char *) * (ini->count + 1));
        ini->lines[ini->count++] = strdup(buf);
    }
    fclose(f);
}

static void ini_free(Ini *ini)
{
    int i;
    for (i = 0; i < ini->count; i++) free(ini->lines[i]);
    free(ini->lines);
}

/* Is the line the header of the section (or of any section when section is NULL)? */
static int is_section(const char *line, const char *section)
{
    char tmp[4096], *s, *e;
    strncpy(tmp, line, sizeof tmp - 1);
    tmp[sizeof tmp - 1] = '\0';
    s = trim(tmp);
    if (*s != '[' || !(e = strchr(s, ']'))) return 0;
    if (!section) return 1;
    *e = '\0';
    return strcasecmp(trim(s + 1), section) == 0;
}

/* Index of the key's line in the section, -1 if absent; *end is where the section ends. */
static int find_key(Ini *ini, const char *section, const char *key, int *header, int *end)
{
    int i, found = -1;
    *header = -1;
    for (i = 0; i < ini->count; i++)
        if (is_section(ini->lines[i], section)) { *header = i; break; }
    *end = ini->count;
    if (*header < 0) return -1;
    for (i = *header + 1; i < ini->count; i++) {
        char tmp[4096], *eq;
        if (is_section(ini->lines[i], NULL)) break;
        strncpy(tmp, ini->lines[i], sizeof tmp - 1);
        tmp[sizeof tmp - 1] = '\0';
        eq = strchr(tmp, '=');
        if (eq && found < 0) {
            *eq = '\0';
            if (strcasecmp(trim(tmp), key) == 0) found = i;
        }
        if (trim(tmp)[0] != '\0') *end = i + 1;
    }
    if (*end <= *header) *end = *header + 1;
    return found;
}

int GetPrivateProfileString(const char *appName, const char *keyName, const char *defValue,
                            char *getValue, int size, const char *fileName)
{
    Ini ini;
    int header, end, i, len;
    const char *value = defValue ? defValue : "";
    char tmp[4096];
    if (size <= 0) return 0;
    ini_load(&ini, fileName);
    i = find_key(&ini, appName, keyName, &header, &end);
    if (i >= 0) {
        strncpy(tmp, strchr(ini.lines[i], '=') + 1, sizeof tmp - 1);
        tmp[sizeof tmp - 1] = '\0';
        value = trim(tmp);
    }
    len = (int)strlen(value);
    if (len > size - 1) len = size - 1;
    memcpy(getValue, value, len);
    getValue[len] = '\0';
    ini_free(&ini);
    return len;
}

int GetPrivateProfileInt(const char *appName, const char *keyName, int defValue, const char *fileName)
{
    char buf[64];
    if (GetPrivateProfileString(appName, keyName, "", buf, sizeof buf, fileName) == 0) return defValue;
    return (int)strtol(buf, NULL, 10);
}

int WritePrivateProfileString(const char *appName, const char *keyName, const char *value,
                              const char *fileName)
{
    Ini ini;
    int header, end, i;
    FILE *f;
    char line[4096];
    ini_load(&ini, fileName);
    i = find_key(&ini, appName, keyName, &header, &end);
    snprintf(line, sizeof line, "%s=%s", keyName, value ? value : "");
    f = fopen(fileName, "w");
    if (!f) { ini_free(&ini); return 0; }
    for (int n = 0; n < ini.count; n++) {
        if (n == i) { fprintf(f, "%s\r\n", line); continue; }
        if (i < 0 && header >= 0 && n == end) fprintf(f, "%s\r\n", line);
        fprintf(f, "%s\r\n", ini.lines[n]);
    }
    if (i < 0 && header >= 0 && end == ini.count) fprintf(f, "%s\r\n", line);
    if (header < 0) fprintf(f, "[%s]\r\n%s\r\n", appName, line);
    fclose(f);
    ini_free(&ini);
    return 1;
}
