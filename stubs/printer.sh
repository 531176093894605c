#!/bin/sh
# The printer here: Debian's CUPS with the cups-pdf printer "PDF", which writes PDF files
# (apt-get install cups-daemon cups-client printer-driver-cups-pdf). Starts CUPS and adds the
# printer where they are missing.
sudo=""
[ "$(id -u)" = 0 ] || sudo=sudo
pgrep -x cupsd >/dev/null || $sudo cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || { $sudo lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd && $sudo lpadmin -d PDF; }
