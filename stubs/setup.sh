#!/bin/sh
# Sets up the stand-ins that FONT VIEWER needs on this machine (see README.md):
# - a printer: Debian's CUPS with the cups-pdf virtual printer, made the default printer;
#   printed pages land as PDF files in ~/PDF.
set -e

pgrep -x cupsd >/dev/null || cupsd
until lpstat -r 2>/dev/null | grep -q 'is running'; do sleep 0.2; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
