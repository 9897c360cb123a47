#!/bin/sh
# Stand-in printer (not part of 住所録): Debian's CUPS with the cups-pdf driver as the default
# printer "PDF", so Mono's printing (PrinterSettings, PrintDialog, PrintDocument.Print) has a real
# print queue on a machine without a printer. Each printed job lands as a PDF in ~/PDF.
# Needs the packages cups and printer-driver-cups-pdf; run as root.
set -e
running() { lpstat -r 2>/dev/null | grep -q "is running"; }
running || /usr/sbin/cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do running && break; sleep 1; done
# The driver's PPD less its custom page size, which Mono lists as a paper of size 0 x 0.
sed -e '/^\*VariablePaperSize/d' -e '/^\*NonUIOrderDependency.*CustomPageSize/d' \
    -e '/^\*CustomPageSize/,/^\*End/d' -e '/^\*ParamCustomPageSize/d' \
    /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd >/tmp/PDF.ppd
lpadmin -p PDF -v cups-pdf:/ -P /tmp/PDF.ppd -E
lpadmin -d PDF
lpstat -d
