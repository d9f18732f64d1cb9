#!/bin/sh
# Stand-in for the printer, a device these machines lack: starts Debian's CUPS and makes a
# cups-pdf printer named PDF the default, so Form66's print preview shows and a print lands as
# a PDF file (in cups-pdf's Out folder, ~/PDF or /var/spool/cups-pdf/ANONYMOUS).
# Needs the Debian packages cups and printer-driver-cups-pdf, and root.
set -e
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
