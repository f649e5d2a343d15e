/* Stand-in for the Windows DLL winspool.drv, for running under Mono on Linux.
 * Holds the spooler calls UsrRegister LPrinter declares (OpenPrinterA, StartDocPrinterA,
 * StartPagePrinter, WritePrinter, EndPagePrinter, EndDocPrinter, ClosePrinter). There is no
 * printer here: each document's raw bytes go to one spool file in $WB_SPOOL_DIR (default
 * /tmp/wb_spool), named <printer>-<pid>-<job>.prn. Errors set errno, which Mono's SetLastError reads. */
#include <stdio.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <errno.h>
#include <unistd.h>
#include <sys/stat.h>

#define ERROR_INVALID_HANDLE 6
#define ERROR_INVALID_PARAMETER 87
#define ERROR_INVALID_PRINTER_NAME 1801

typedef struct { char *pDocName, *pOutputFile, *pDataType; } DOC_INFO_1A;
typedef struct { char *name; FILE *job; } printer_t;

static int job_no;

int OpenPrinterA(const char *name, printer_t **h, void *defaults)
{
    (void)defaults;
    if (!h) { errno = ERROR_INVALID_PARAMETER; return 0; }
    *h = NULL;
    if (!name || !*name) { errno = ERROR_INVALID_PRINTER_NAME; return 0; }
    *h = calloc(1, sizeof(printer_t));
    (*h)->name = strdup(name);
    return 1;
}

/* Returns the job number (non-zero) as Windows does. */
uint32_t StartDocPrinterA(printer_t *h, uint32_t level, const DOC_INFO_1A *di)
{
    const char *dir = getenv("WB_SPOOL_DIR");
    char path[4096], *c, *nm;
    if (!h || h->job) { errno = ERROR_INVALID_HANDLE; return 0; }
    if (level != 1 || !di) { errno = ERROR_INVALID_PARAMETER; return 0; }
    if (!dir || !*dir) dir = "/tmp/wb_spool";
    mkdir(dir, 0777);
    nm = strdup(h->name);
    for (c = nm; *c; c++) if (*c == '/' || *c == '\\' || *c == ' ') *c = '_';
    snprintf(path, sizeof path, "%s/%s-%d-%d.prn", dir, nm, (int)getpid(), ++job_no);
    free(nm);
    h->job = fopen(path, "wb");
    return h->job ? (uint32_t)job_no : 0;
}

int StartPagePrinter(printer_t *h)
{
    if (!h || !h->job) { errno = ERROR_INVALID_HANDLE; return 0; }
    return 1;
}

int WritePrinter(printer_t *h, const void *buf, uint32_t count, uint32_t *written)
{
    size_t n;
    if (written) *written = 0;
    if (!h || !h->job) { errno = ERROR_INVALID_HANDLE; return 0; }
    n = fwrite(buf, 1, count, h->job);
    if (written) *written = (uint32_t)n;
    return n == count;
}

int EndPagePrinter(printer_t *h)
{
    return StartPagePrinter(h);
}

int EndDocPrinter(printer_t *h)
{
    int ok;
    if (!h || !h->job) { errno = ERROR_INVALID_HANDLE; return 0; }
    ok = fclose(h->job) == 0;
    h->job = NULL;
    return ok;
}

int ClosePrinter(printer_t *h)
{
    if (!h) { errno = ERROR_INVALID_HANDLE; return 0; }
    if (h->job) fclose(h->job);
    free(h->name);
    free(h);
    return 1;
}
