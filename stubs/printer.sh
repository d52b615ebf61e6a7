#!/usr/bin/env bash
# Stand-in for a printer: starts CUPS with a PDF printer (Debian's cups-pdf) as the default, so
# that Mono's print dialog and preview have one. Files it prints go to ~/PDF.
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
