/* Stand-in for the receipt printer "EPSON TM-T82 Receipt" (a device, not available here).
 * Loaded as libcups.so.2 ahead of the real library (LD_LIBRARY_PATH): it lists that one printer
 * as the default, describes it with receipt-printer.ppd (the file beside this library), hands the
 * PPD and option calls on to the real libcups, and keeps each job's PostScript as <n>.ps in the
 * folder named by the environment variable RECEIPT_PRINTER_JOBS.
 * Built with: gcc -shared -fPIC -Wno-deprecated-declarations -o libcups.so.2 receipt-printer.c -ldl */
#define _GNU_SOURCE
#include <cups/cups.h>
#include <cups/ppd.h>
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

#define PRINTER_NAME "EPSON TM-T82 Receipt"

static void *real(const char *name)
{
    static void *lib;
    if (!lib)
        lib = dlopen("/usr/lib/x86_64-linux-gnu/libcups.so.2", RTLD_NOW | RTLD_LOCAL);
    return lib ? dlsym(lib, name) : NULL;
}

int cupsGetDests(cups_dest_t **dests)
{
    cups_dest_t *dest = calloc(1, sizeof *dest);
    dest->name = strdup(PRINTER_NAME);
    dest->is_default = 1;
    *dests = dest;
    return 1;
}

void cupsFreeDests(int num_dests, cups_dest_t *dests)
{
    for (int i = 0; i < num_dests; i++)
        free(dests[i].name);
    free(dests);
}

const char *cupsGetDefault(void) { return PRINTER_NAME; }

const char *cupsGetPPD(const char *name)
{
    static char path[4096];
    Dl_info self;
    char *slash;
    if (!name || strcmp(name, PRINTER_NAME) != 0 || !dladdr((void *)cupsGetPPD, &self))
        return NULL;
    snprintf(path, sizeof path, "%s", self.dli_fname);
    slash = strrchr(path, '/');
    snprintf(slash ? slash + 1 : path, sizeof path - (slash ? (size_t)(slash + 1 - path) : 0), "receipt-printer.ppd");
    return path;
}

int cupsTempFd(char *filename, int len)
{
    snprintf(filename, len, "/tmp/receipt-printer-XXXXXX");
    return mkstemp(filename);
}

int cupsPrintFile(const char *name, const char *filename, const char *title, int num_options, cups_option_t *options)
{
    const char *folder = getenv("RECEIPT_PRINTER_JOBS");
    char path[4096], buf[8192];
    FILE *in, *out;
    size_t n;
    int job = 1;
    (void)title;
    (void)num_options;
    (void)options;
    if (!folder || !name || strcmp(name, PRINTER_NAME) != 0 || !(in = fopen(filename, "rb")))
        return 0;
    for (;; job++) {
        snprintf(path, sizeof path, "%s/%d.ps", folder, job);
        if (access(path, F_OK) != 0)
            break;
    }
    if (!(out = fopen(path, "wb"))) {
        fclose(in);
        return 0;
    }
    while ((n = fread(buf, 1, sizeof buf, in)) > 0)
        fwrite(buf, 1, n, out);
    fclose(in);
    fclose(out);
    return job;
}

ppd_file_t *ppdOpenFile(const char *filename)
{
    ppd_file_t *(*f)(const char *) = real("ppdOpenFile");
    return f ? f(filename) : NULL;
}

ppd_option_t *ppdFindOption(ppd_file_t *ppd, const char *keyword)
{
    ppd_option_t *(*f)(ppd_file_t *, const char *) = real("ppdFindOption");
    return f ? f(ppd, keyword) : NULL;
}

void ppdClose(ppd_file_t *ppd)
{
    void (*f)(ppd_file_t *) = real("ppdClose");
    if (f)
        f(ppd);
}

int cupsParseOptions(const char *arg, int num_options, cups_option_t **options)
{
    int (*f)(const char *, int, cups_option_t **) = real("cupsParseOptions");
    return f ? f(arg, num_options, options) : num_options;
}

void cupsFreeOptions(int num_options, cups_option_t *options)
{
    void (*f)(int, cups_option_t *) = real("cupsFreeOptions");
    if (f)
        f(num_options, options);
}
