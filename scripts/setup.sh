#!/bin/bash
# Installs what a fresh Debian machine lacks to build, run and test the program:
# Mono (runs the net48 build), Xvfb (a display for WinForms), a CJK font, and a CUPS PDF printer.
set -e
export DEBIAN_FRONTEND=noninteractive
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v cupsd >/dev/null \
   || ! dpkg -s fonts-noto-cjk printer-driver-cups-pdf >/dev/null 2>&1; then
  apt-get update -qq
  apt-get install -y -qq mono-complete xvfb xauth fonts-noto-cjk cups printer-driver-cups-pdf >/dev/null
fi
# The printer: a CUPS queue named PDF; printed pages land as PDF files in ~/PDF.
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  (cupsd || /usr/sbin/cupsd) >/dev/null 2>&1 || true
  for i in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.5; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpadmin -d PDF >/dev/null 2>&1 || true
