/*
 * Stand-in for SSPU.DLL, the Simple MAPI mail helper that PhotoShield's CEmail.vb calls through
 * Declare (Init, Logon, Logoff, SendEmail, Term). Built as libSSPU.DLL.so, the name Mono looks
 * for; String arguments arrive as UTF-8 char*.
 *
 * There is no mail client: SendEmail puts each message into an outbox folder,
 *   PHOTOSHIELD_OUTBOX   (default $TMPDIR/PhotoShield/outbox, /tmp when TMPDIR is unset)
 * as a folder of its own, message-<date>-<time>-<n>/, holding message.txt (the recipients, the
 * subject, the attachment names and the body) and a copy of each attached file.
 *
 * As CEmail.vb joins them: lpRecipNames is the names joined with ",", lpRecipAddrs the addresses
 * joined with "," (each with its "SMTP:" prefix), lpFiles the file paths joined with ",". Paths
 * written the Windows way ("\") are read with "/".
 *
 * Results are Simple MAPI codes: 0 success, 2 failure, 11 attachment not found, 12 attachment
 * open failure, 14 unknown recipient, 25 invalid recipients.
 */
#define _GNU_SOURCE
#include <errno.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <time.h>
#include <unistd.h>

#define SUCCESS_SUCCESS 0
#define MAPI_E_FAILURE 2
#define MAPI_E_ATTACHMENT_NOT_FOUND 11
#define MAPI_E_ATTACHMENT_OPEN_FAILURE 12
#define MAPI_E_UNKNOWN_RECIPIENT 14
#define MAPI_E_INVALID_RECIPS 25

static int initialized;
static int logged_on;

int Init(void) { initialized = 1; return SUCCESS_SUCCESS; }
int Term(void) { initialized = 0; logged_on = 0; return SUCCESS_SUCCESS; }
int Logon(int hParentWnd) { (void)hParentWnd; logged_on = 1; return SUCCESS_SUCCESS; }
int Logoff(int hParentWnd) { (void)hParentWnd; logged_on = 0; return SUCCESS_SUCCESS; }

/* Creates path and its parents; an existing folder is fine. */
static int make_dirs(const char *path)
{
    char buf[4096];
    size_t i, n = strlen(path);
    if (n == 0 || n >= sizeof buf) return -1;
    memcpy(buf, path, n + 1);
    for (i = 1; i <= n; i++) {
        if (buf[i] == '/' || buf[i] == '\0') {
            char c = buf[i];
            buf[i] = '\0';
            if (mkdir(buf, 0777) != 0 && errno != EEXIST) return -1;
            buf[i] = c;
        }
    }
    return 0;
}

/* Splits s on "," into at most max fields (copies, trimmed of spaces); returns the count. */
static int split(const char *s, char **fields, int max)
{
    int n = 0;
    const char *p = s ? s : "";
    while (n < max) {
        const char *e = strchr(p, ',');
        size_t len = e ? (size_t)(e - p) : strlen(p);
        while (len > 0 && *p == ' ') { p++; len--; }
        while (len > 0 && p[len - 1] == ' ') len--;
        fields[n] = strndup(p, len);
        n++;
        if (!e) break;
        p = e + 1;
    }
    return n;
}

static void free_fields(char **fields, int n)
{
    int i;
    for (i = 0; i < n; i++) free(fields[i]);
    free(fields);
}

static void to_slashes(char *s)
{
    for (; *s; s++) if (*s == '\\') *s = '/';
}

static const char *base_name(const char *path)
{
    const char *b = strrchr(path, '/');
    return b ? b + 1 : path;
}

static int copy_file(const char *from, const char *to)
{
    char buf[65536];
    size_t n;
    int rc = 0;
    FILE *in = fopen(from, "rb"), *out;
    if (!in) return MAPI_E_ATTACHMENT_OPEN_FAILURE;
    out = fopen(to, "wb");
    if (!out) { fclose(in); return MAPI_E_FAILURE; }
    while ((n = fread(buf, 1, sizeof buf, in)) > 0)
        if (fwrite(buf, 1, n, out) != n) { rc = MAPI_E_FAILURE; break; }
    if (ferror(in)) rc = MAPI_E_ATTACHMENT_OPEN_FAILURE;
    fclose(in);
    if (fclose(out) != 0 && rc == 0) rc = MAPI_E_FAILURE;
    return rc;
}

/* Removes a message folder left half written. */
static void remove_message(const char *dir, char **names, int n)
{
    char path[8400];
    int i;
    for (i = 0; i < n; i++) {
        snprintf(path, sizeof path, "%s/%s", dir, names[i]);
        remove(path);
    }
    snprintf(path, sizeof path, "%s/message.txt", dir);
    remove(path);
    rmdir(dir);
}

int SendEmail(int hParentWnd, int iRecipCnt, const char *lpRecipNames, const char *lpRecipAddrs,
              const char *lpSubject, const char *lpBody, int iFileCount, const char *lpFiles)
{
    char outbox[4096], dir[4200], path[8400];
    char **names, **addrs, **files, **saved;
    int nNames, nAddrs, nFiles = 0, i, rc = SUCCESS_SUCCESS;
    const char *env;
    FILE *msg;
    struct stat st;
    (void)hParentWnd;

    if (iRecipCnt <= 0) return MAPI_E_INVALID_RECIPS;
    if (iFileCount < 0) iFileCount = 0;

    names = calloc((size_t)iRecipCnt, sizeof *names);
    addrs = calloc((size_t)iRecipCnt, sizeof *addrs);
    files = calloc((size_t)iFileCount + 1, sizeof *files);
    saved = calloc((size_t)iFileCount + 1, sizeof *saved);
    if (!names || !addrs || !files || !saved) {
        free(names); free(addrs); free(files); free(saved);
        return MAPI_E_FAILURE;
    }
    nNames = split(lpRecipNames, names, iRecipCnt);
    nAddrs = split(lpRecipAddrs, addrs, iRecipCnt);
    if (iFileCount > 0) nFiles = split(lpFiles, files, iFileCount);

    /* Every recipient needs an address: an empty one cannot be resolved. */
    if (nAddrs < iRecipCnt) { rc = MAPI_E_INVALID_RECIPS; goto done; }
    for (i = 0; i < nAddrs; i++) {
        const char *a = addrs[i];
        if (strncasecmp(a, "SMTP:", 5) == 0) a += 5;
        if (*a == '\0') { rc = MAPI_E_UNKNOWN_RECIPIENT; goto done; }
    }
    if (nFiles < iFileCount) { rc = MAPI_E_ATTACHMENT_NOT_FOUND; goto done; }
    for (i = 0; i < nFiles; i++) {
        to_slashes(files[i]);
        if (stat(files[i], &st) != 0 || !S_ISREG(st.st_mode)) { rc = MAPI_E_ATTACHMENT_NOT_FOUND; goto done; }
    }

    env = getenv("PHOTOSHIELD_OUTBOX");
    if (env && *env) {
        snprintf(outbox, sizeof outbox, "%s", env);
    } else {
        const char *tmp = getenv("TMPDIR");
        snprintf(outbox, sizeof outbox, "%s/PhotoShield/outbox", (tmp && *tmp) ? tmp : "/tmp");
    }
    if (make_dirs(outbox) != 0) { rc = MAPI_E_FAILURE; goto done; }

    /* One new folder per message. */
    {
        char stamp[32];
        time_t now = time(NULL);
        strftime(stamp, sizeof stamp, "%Y%m%d-%H%M%S", localtime(&now));
        for (i = 1; ; i++) {
            snprintf(dir, sizeof dir, "%s/message-%s-%d", outbox, stamp, i);
            if (mkdir(dir, 0777) == 0) break;
            if (errno != EEXIST || i > 10000) { rc = MAPI_E_FAILURE; goto done; }
        }
    }

    /* The attachments, each under its own name; a repeated name gets a number in front. */
    for (i = 0; i < nFiles; i++) {
        const char *b = base_name(files[i]);
        int j, dup = 0;
        for (j = 0; j < i; j++) if (strcmp(base_name(files[j]), b) == 0) dup = 1;
        if (dup || strcmp(b, "message.txt") == 0) {
            size_t len = strlen(b) + 16;
            saved[i] = malloc(len);
            if (saved[i]) snprintf(saved[i], len, "%d-%s", i + 1, b);
        } else {
            saved[i] = strdup(b);
        }
        if (!saved[i]) { rc = MAPI_E_FAILURE; remove_message(dir, saved, i); goto done; }
        snprintf(path, sizeof path, "%s/%s", dir, saved[i]);
        rc = copy_file(files[i], path);
        if (rc != SUCCESS_SUCCESS) { remove_message(dir, saved, i + 1); goto done; }
    }

    snprintf(path, sizeof path, "%s/message.txt", dir);
    msg = fopen(path, "w");
    if (!msg) { rc = MAPI_E_FAILURE; remove_message(dir, saved, nFiles); goto done; }
    for (i = 0; i < nAddrs; i++) {
        const char *a = addrs[i];
        if (strncasecmp(a, "SMTP:", 5) == 0) a += 5;
        if (i < nNames && *names[i] && strcmp(names[i], a) != 0)
            fprintf(msg, "To: %s <%s>\n", names[i], a);
        else
            fprintf(msg, "To: %s\n", a);
    }
    fprintf(msg, "Subject: %s\n", lpSubject ? lpSubject : "");
    for (i = 0; i < nFiles; i++) fprintf(msg, "Attachment: %s\n", saved[i]);
    fprintf(msg, "\n%s\n", lpBody ? lpBody : "");
    if (fclose(msg) != 0) { rc = MAPI_E_FAILURE; remove_message(dir, saved, nFiles); goto done; }

done:
    free_fields(names, nNames);
    free_fields(addrs, nAddrs);
    free_fields(files, nFiles);
    for (i = 0; i < nFiles; i++) free(saved[i]);
    free(saved);
    return rc;
}
