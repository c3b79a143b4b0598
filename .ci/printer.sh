#!/bin/bash
# Printer for Wscnt's Print button (Button7, PrintDocument1.Print()): Debian's CUPS with the
# cups-pdf printer "PDF" as the default. Each printed page lands as a PDF in
# /var/spool/cups-pdf/<user>/. Idempotent; run as root.
set -e
if ! dpkg -s cups printer-driver-cups-pdf >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends cups printer-driver-cups-pdf >/dev/null
fi
sed -i 's|^Out .*|Out /var/spool/cups-pdf/${USER}|' /etc/cups/cups-pdf.conf
up() { LC_ALL=C lpstat -r 2>/dev/null | grep -q "is running"; }
if ! up; then
  cupsd
  for i in $(seq 50); do up && break; sleep 0.2; done
fi
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
