#!/usr/bin/env bash
# Stand-in for a printer, a device that this machine lacks: Debian's CUPS with the cups-pdf
# driver, made the default printer. Each print job becomes a PDF file under ~/PDF.
# Run it as root before printing from the chart window: bash stubs/pdf-printer.sh
set -eu
if ! command -v cupsd >/dev/null || [ ! -e /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null
fi
pgrep -x cupsd >/dev/null || cupsd
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
echo "Default printer: PDF (jobs land in ~/PDF)"
