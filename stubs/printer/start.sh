#!/bin/bash
# Stand-in for the user's printer: starts CUPS (cupsd) if it is not running and adds
# the cups-pdf queue "PDF" as the default printer, so the program's print dialog and
# PrintDocument have a real printer. Printed pages land as PDF files in cups-pdf's
# output folder, ~/PDF of the submitting user (/root/PDF for root; "Out" in
# /etc/cups/cups-pdf.conf). Needs the Debian packages cups and printer-driver-cups-pdf.
# Safe to run again.
set -euo pipefail

if ! lpstat -r 2>/dev/null | grep -q "is running"; then
    cupsd
    for _ in $(seq 100); do
        lpstat -r 2>/dev/null | grep -q "is running" && break
        sleep 0.1
    done
fi
lpstat -r | grep -q "is running" || { echo "cupsd did not start" >&2; exit 1; }

if ! lpstat -p PDF >/dev/null 2>&1; then
    lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
fi
if ! lpstat -d 2>/dev/null | grep -q ": PDF$"; then
    lpadmin -d PDF
fi
lpstat -d
