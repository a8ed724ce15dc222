#!/bin/sh
# The printer: starts Debian's CUPS when it is not running and makes the cups-pdf printer "PDF" the
# default, so that printing writes a PDF file into $HOME/PDF.
pgrep -x cupsd >/dev/null || cupsd
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_noopt.ppd
lpadmin -d PDF
