#!/bin/sh
# Stand-in for a printer: starts Debian's CUPS and adds a cups-pdf queue named PDF as the default
# printer, so that printing writes a PDF (for root, into /root/PDF or /var/spool/cups-pdf).
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF
