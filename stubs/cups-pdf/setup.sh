#!/bin/sh
# Stand-in for the receipt/report printers: the receipt printer (M_SYSF slot 70) and the report
# printer (slot 71) are devices; Debian's cups-pdf takes their place as the CUPS queues RECEIPT
# and REPORT, which write each printed page as a PDF (default folder ~/PDF of the printing user).
# Usage: sh stubs/cups-pdf/setup.sh   (root; installs the packages if missing, starts cups)
set -e
if ! [ -x /usr/sbin/cupsd ] || ! [ -e /usr/lib/cups/backend/cups-pdf ]; then
  apt-get install -y cups cups-pdf printer-driver-cups-pdf
fi
up() { lpstat -r 2>/dev/null | grep -q "is running"; }
up || service cups start >/dev/null 2>&1 || /usr/sbin/cupsd
i=0; until up || [ $i -ge 20 ]; do sleep 0.5; i=$((i+1)); done
PPD=lsb/usr/cups-pdf/CUPS-PDF_noopt.ppd
for Q in RECEIPT REPORT; do
  lpstat -p "$Q" >/dev/null 2>&1 || lpadmin -p "$Q" -E -v cups-pdf:/ -m "$PPD"
done
