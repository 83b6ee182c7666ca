#!/usr/bin/env bash
# Stand-in for the printer, a device: Debian's CUPS with the cups-pdf queue (packages cups and
# printer-driver-cups-pdf), which writes each job as a PDF. Starts cupsd where it isn't running
# and makes the queue PDF the default printer.
set -eu
pgrep -x cupsd > /dev/null || cupsd
for i in $(seq 50); do lpstat -r > /dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
