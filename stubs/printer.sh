#!/bin/bash
# Stand-in for a printer: Debian's CUPS with the cups-pdf printer as the default destination.
# A page printed by the user root lands as a PDF in /root/PDF (cups-pdf's ~/PDF of that user).
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
