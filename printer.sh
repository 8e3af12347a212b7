#!/usr/bin/env bash
# Print previews need a printer: starts CUPS and sets up its PDF printer (cups-pdf) as the
# default, when CUPS is installed and they aren't there yet. Used by start.sh and tests/run.sh.
command -v cupsd >/dev/null || exit 0
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E 2>/dev/null
lpadmin -d PDF
