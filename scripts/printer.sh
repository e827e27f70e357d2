#!/bin/bash
# Printer stand-in: starts cupsd (if not running) and makes a cups-pdf queue "PDF" the default printer.
# Every job printed to it becomes a PDF file; this script prints the folder where they land.
# Needs the Debian packages cups and printer-driver-cups-pdf. Safe to run again.
set -e
if ! pgrep -x cupsd >/dev/null; then
    cupsd
fi
for i in $(seq 1 50); do
    lpstat -r 2>/dev/null | grep -q "is running" && break
    sleep 0.2
done
if ! lpstat -p PDF >/dev/null 2>&1; then
    lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E
fi
cupsenable PDF
cupsaccept PDF
lpoptions -d PDF >/dev/null
# Where cups-pdf writes: its Out setting with ${HOME} of the user who printed (root here);
# jobs without a known user go to AnonDirName.
OUT=$(sed -n 's/^Out[[:space:]]\+//p' /etc/cups/cups-pdf.conf | tail -1)
OUT=${OUT:-'${HOME}/PDF'}
ANON=$(sed -n 's/^AnonDirName[[:space:]]\+//p' /etc/cups/cups-pdf.conf | tail -1)
echo "printer PDF (default): printed PDFs land in ${OUT//\$\{HOME\}/$(getent passwd "${SUDO_USER:-$(id -un)}" | cut -d: -f6)} (anonymous jobs: ${ANON:-/var/spool/cups-pdf/ANONYMOUS})"
