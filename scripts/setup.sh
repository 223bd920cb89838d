#!/bin/bash
# Installs what a fresh Debian machine lacks to build, run and test the program:
# Mono (runs the net48 build), Xvfb (a display for WinForms), CJK fonts, and a CUPS PDF printer.
# Mono draws the texts of some buttons and drop-down lists only with the IPA fonts beside Noto.
set -e
export DEBIAN_FRONTEND=noninteractive
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v cupsd >/dev/null \
   || ! dpkg -s fonts-noto-cjk fonts-ipafont-gothic fonts-ipafont-mincho printer-driver-cups-pdf >/dev/null 2>&1; then
  apt-get update -qq
  apt-get install -y -qq mono-complete xvfb xauth fontconfig fonts-noto-cjk fonts-ipafont-gothic fonts-ipafont-mincho \
    cups printer-driver-cups-pdf >/dev/null
  fc-cache -f >/dev/null
fi
# The printer: a CUPS queue named PDF; printed pages land as PDF files in ~/PDF.
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  (cupsd || /usr/sbin/cupsd) >/dev/null 2>&1 || true
  for i in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF >/dev/null 2>&1 || true
