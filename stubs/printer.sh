#!/usr/bin/env bash
# Stand-in for the shop's printer (a device these machines lack): a CUPS queue named PDF,
# made the default printer, that writes each printed job as a PDF file (cups-pdf).
# Safe to run twice; run as root. There is no systemd here, so cupsd is started by hand.
set -e
pkgs="cups printer-driver-cups-pdf poppler-utils"
dpkg -s $pkgs >/dev/null 2>&1 || { apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $pkgs >/dev/null; }
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  mkdir -p /run/cups
  setsid /usr/sbin/cupsd -f </dev/null >/dev/null 2>&1 &
  for _ in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.2; done
fi
lpstat -v PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
cupsenable PDF
cupsaccept PDF
lpadmin -d PDF
echo "default printer: PDF; printed pages land in $(sed -n 's/^Out //p' /etc/cups/cups-pdf.conf | sed "s|\${HOME}|$HOME|")"
