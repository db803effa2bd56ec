#!/usr/bin/env bash
# Stand-in for the printer of the Windows the program was written for: CUPS with the cups-pdf
# virtual printer "PDF" from Debian's packages, made the default. Mono's printing (libgdiplus,
# libcups) sees it in PrinterSettings.InstalledPrinters; each job is written as a PDF to the Out
# folder of /etc/cups/cups-pdf.conf (${HOME}/PDF; jobs of unknown users go to
# /var/spool/cups-pdf/ANONYMOUS). pdftoppm (poppler-utils) shows its pages.
set -euo pipefail
pkgs="cups printer-driver-cups-pdf poppler-utils"
if ! dpkg -s $pkgs >/dev/null 2>&1; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $pkgs
fi
# Pages as the program draws them: Ghostscript's rotation of pages by their text is turned off.
sed -i 's|^#GSCall \(.*\)/PageByPage|GSCall \1/None|' /etc/cups/cups-pdf.conf
up() { LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
up || cupsd
for i in $(seq 20); do up && break; sleep 0.5; done
lpstat -v PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
