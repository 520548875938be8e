/* Stand-in for winspool.drv (Windows spooler, not on this machine) as 012's CASH_DRAWER_OPEN uses it:
   OpenPrinterA, StartDocPrinterA, StartPagePrinter, WritePrinter, EndPagePrinter, EndDocPrinter,
   ClosePrinter send a raw drawer kick to the receipt printer, behind which the cash drawer (device) hangs.
   The drawer here records each kick it receives: one line per WritePrinter, "yyyy/MM/dd HH:mm:ss <bytes
   in hex>", appended to CashDrawer_<printer>.txt in the working folder. Mono finds it through the
   dllmap of 012's App.config. */
#include <stdio.h>
#include <string.h>
#include <time.h>

#define MAX_PRINTERS 8

static char printers[MAX_PRINTERS][256];

int OpenPrinterA(const char *pPrinterName, int *phPrinter, void *pDefault)
{
    int h;
    (void)pDefault;
    if (!pPrinterName || !*pPrinterName || strlen(pPrinterName) >= sizeof printers[0]) return 0;
    for (h = 0; h < MAX_PRINTERS && printers[h][0]; h++) ;
    if (h == MAX_PRINTERS) return 0;
    strcpy(printers[h], pPrinterName);
    *phPrinter = h + 1;
    return 1;
}

static const char *printer(int hPrinter)
{
    return hPrinter >= 1 && hPrinter <= MAX_PRINTERS && printers[hPrinter - 1][0] ? printers[hPrinter - 1] : NULL;
}

int StartDocPrinterA(int hPrinter, int Level, void *pDocInfo)
{
    (void)Level; (void)pDocInfo;
    return printer(hPrinter) ? 1 : 0;
}

int StartPagePrinter(int hPrinter) { return printer(hPrinter) ? 1 : 0; }
int EndPagePrinter(int hPrinter) { return printer(hPrinter) ? 1 : 0; }
int EndDocPrinter(int hPrinter) { return printer(hPrinter) ? 1 : 0; }

int WritePrinter(int hPrinter, const unsigned char *pBuf, int cbBuf, int *pcWritten)
{
    const char *name = printer(hPrinter);
    char path[300];
    FILE *f;
    time_t t = time(NULL);
    char stamp[32];
    int i;
    if (pcWritten) *pcWritten = 0;
    if (!name || cbBuf < 0) return 0;
    snprintf(path, sizeof path, "CashDrawer_%s.txt", name);
    if (!(f = fopen(path, "a"))) return 0;
    strftime(stamp, sizeof stamp, "%Y/%m/%d %H:%M:%S", localtime(&t));
    fputs(stamp, f);
    for (i = 0; i < cbBuf; i++) fprintf(f, " %02X", pBuf[i]);
    fputc('\n', f);
    fclose(f);
    if (pcWritten) *pcWritten = cbBuf;
    return 1;
}

int ClosePrinter(int hPrinter)
{
    if (!printer(hPrinter)) return 0;
    printers[hPrinter - 1][0] = 0;
    return 1;
}
