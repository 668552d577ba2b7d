/* Stand-in for the Windows spooler DLL winspool.drv, with just the calls that RawPrinterHelper
   makes. Each document is collected in memory and, at EndDocPrinter, handed raw to CUPS with
   "lp -d <printer> -o raw" for the printer named in OpenPrinterA.
   Build: gcc -shared -fPIC -o winspool.drv winspool.c */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <sys/wait.h>

typedef struct { char *name; char *data; size_t size; FILE *doc; } printer_t;
typedef struct { char *doc_name; char *output_file; char *data_type; } docinfo_t;

int OpenPrinterA(const char *name, printer_t **printer, void *defaults) {
    if (name == NULL || *name == 0) return 0;
    *printer = calloc(1, sizeof(printer_t));
    (*printer)->name = strdup(name);
    return 1;
}

int StartDocPrinterA(printer_t *printer, int level, docinfo_t *info) {
    if (printer == NULL) return 0;
    printer->doc = open_memstream(&printer->data, &printer->size);
    return printer->doc != NULL;
}

int StartPagePrinter(printer_t *printer) { return printer != NULL && printer->doc != NULL; }
int EndPagePrinter(printer_t *printer) { return printer != NULL && printer->doc != NULL; }

int WritePrinter(printer_t *printer, const void *bytes, int count, int *written) {
    if (printer == NULL || printer->doc == NULL) return 0;
    *written = (int)fwrite(bytes, 1, count, printer->doc);
    return *written == count;
}

int EndDocPrinter(printer_t *printer) {
    int fds[2], status = -1;
    if (printer == NULL || printer->doc == NULL) return 0;
    fclose(printer->doc);
    printer->doc = NULL;
    if (pipe(fds) == 0) {
        pid_t child = fork();
        if (child == 0) {
            dup2(fds[0], 0);
            close(fds[1]);
            execlp("lp", "lp", "-s", "-d", printer->name, "-o", "raw", (char *)NULL);
            _exit(127);
        }
        close(fds[0]);
        if (child > 0 && write(fds[1], printer->data, printer->size) == (ssize_t)printer->size) status = 0;
        close(fds[1]);
        if (child > 0 && (waitpid(child, &status, 0) < 0 || !WIFEXITED(status) || WEXITSTATUS(status) != 0)) status = -1;
    }
    free(printer->data);
    printer->data = NULL;
    return status == 0;
}

int ClosePrinter(printer_t *printer) {
    if (printer == NULL) return 0;
    free(printer->name);
    free(printer);
    return 1;
}
