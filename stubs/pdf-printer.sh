#!/usr/bin/env bash
# Stands in for a real printer: a CUPS server with a CUPS-PDF queue as the default printer, so that
# Mono's printing and print preview find a printer. A printed job lands as a PDF in ~/PDF of the
# user who prints (a job with no known user in /var/spool/cups-pdf/ANONYMOUS).
set -euo pipefail
lpstat -r 2>/dev/null | grep -q "is running" || cupsd
for attempt in $(seq 1 20); do
    lpstat -r 2>/dev/null | grep -q "is running" && break
    sleep 0.5
done
lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF
