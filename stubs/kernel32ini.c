/*
 * Stand-in for the two KERNEL32.DLL profile functions that clsIni.vb declares
 * (GetPrivateProfileStringA, WritePrivateProfileStringA), which Mono on Linux does not have.
 * It really reads and writes "[section]" / "key=value" files. The program's App.config sends the
 * two KERNEL32 entries here with a Mono dllmap. Paths arrive with backslashes; Mono passes the
 * strings as UTF-8, so the ini file is UTF-8.
 * A Declare's ByVal String is passed by reference (VBByRefStr): after the call Mono reads back
 * as many bytes as the string had characters, which fails inside a multi-byte character. The
 * functions therefore leave each string they only read as one ASCII byte per UTF-16 unit; the
 * caller's copy is not used again (clsIni passes its own parameters).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

#define MAXLINES 1024
#define MAXLINE 1024

static void unix_path(const char *in, char *out, size_t size)
{
    size_t i;
    for (i = 0; in[i] != '\0' && i + 1 < size; i++)
        out[i] = (in[i] == '\\') ? '/' : in[i];
    out[i] = '\0';
}

static char *trim(char *s)
{
    char *end;
    while (isspace((unsigned char)*s)) s++;
    end = s + strlen(s);
    while (end > s && isspace((unsigned char)end[-1])) *--end = '\0';
    return s;
}

/* Rewrites a UTF-8 string in place as '?' for each UTF-16 unit of a non-ASCII character. */
static void read_back_safe(char *s)
{
    char *out = s;
    if (s == NULL) return;
    while (*s != '\0') {
        unsigned char c = (unsigned char)*s;
        if (c < 0x80) { *out++ = *s++; continue; }
        if (c >= 0xF0) *out++ = '?';                  /* outside the BMP: two UTF-16 units */
        *out++ = '?';
        s++;
        while (((unsigned char)*s & 0xC0) == 0x80) s++;
    }
    *out = '\0';
}

/* Reads the file into lines; returns the count, or -1 when it cannot be opened. */
static int read_lines(const char *file, char lines[][MAXLINE])
{
    char path[4096];
    FILE *fp;
    int n = 0;
    unix_path(file, path, sizeof path);
    fp = fopen(path, "r");
    if (fp == NULL) return -1;
    while (n < MAXLINES && fgets(lines[n], MAXLINE, fp) != NULL) {
        lines[n][strcspn(lines[n], "\r\n")] = '\0';
        n++;
    }
    fclose(fp);
    return n;
}

/* Is this line "[section]"? */
static int is_section(const char *line, const char *section)
{
    char buf[MAXLINE], *s, *close;
    strcpy(buf, line);
    s = trim(buf);
    if (*s != '[' || (close = strchr(s, ']')) == NULL) return 0;
    *close = '\0';
    return section == NULL || strcasecmp(trim(s + 1), section) == 0;
}

/* If this line is "key=value" for the key, returns the value, else NULL. */
static char *key_value(char *line, const char *key, char *buf)
{
    char *eq;
    strcpy(buf, line);
    eq = strchr(buf, '=');
    if (eq == NULL) return NULL;
    *eq = '\0';
    if (strcasecmp(trim(buf), key) != 0) return NULL;
    return trim(eq + 1);
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    static char lines[MAXLINES][MAXLINE];
    char buf[MAXLINE];
    const char *value = def != NULL ? def : "";
    int n = read_lines(file, lines), i, in_section = 0, len;
    for (i = 0; i < n; i++) {
        char *v;
        if (is_section(lines[i], NULL)) { in_section = is_section(lines[i], section); continue; }
        if (in_section && (v = key_value(lines[i], key, buf)) != NULL) { value = v; break; }
    }
    if (size <= 0) return 0;
    len = (int)strlen(value);
    if (len > size - 1) {                          /* cut before a partial character */
        len = size - 1;
        while (len > 0 && ((unsigned char)value[len] & 0xC0) == 0x80) len--;
    }
    memmove(ret, value, len);
    ret[len] = '\0';
    read_back_safe((char *)section);
    read_back_safe((char *)key);
    read_back_safe((char *)def);
    read_back_safe((char *)file);
    return len;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *file)
{
    static char lines[MAXLINES][MAXLINE];
    char buf[MAXLINE], path[4096];
    int n = read_lines(file, lines), i, in_section = 0, sec_end = -1, done = 0;
    FILE *fp;
    if (n < 0) n = 0;
    for (i = 0; i < n && !done; i++) {
        if (is_section(lines[i], NULL)) {
            if (in_section) sec_end = i;
            in_section = is_section(lines[i], section);
            if (in_section) sec_end = -1;
            continue;
        }
        if (in_section && key_value(lines[i], key, buf) != NULL) {
            snprintf(lines[i], MAXLINE, "%s=%s", key, value);
            done = 1;
        }
    }
    if (!done) {
        if (in_section && sec_end < 0) sec_end = n;
        if (sec_end < 0) {                       /* no such section: add it at the end */
            if (n + 2 > MAXLINES) return 0;
            snprintf(lines[n++], MAXLINE, "[%s]", section);
            sec_end = n;
        }
        if (n + 1 > MAXLINES) return 0;
        memmove(lines[sec_end + 1], lines[sec_end], (size_t)(n - sec_end) * MAXLINE);
        snprintf(lines[sec_end], MAXLINE, "%s=%s", key, value);
        n++;
    }
    unix_path(file, path, sizeof path);
    read_back_safe((char *)section);
    read_back_safe((char *)key);
    read_back_safe((char *)value);
    read_back_safe((char *)file);
    fp = fopen(path, "w");
    if (fp == NULL) return 0;
    for (i = 0; i < n; i++) fprintf(fp, "%s\r\n", lines[i]);
    return fclose(fp) == 0;
}
