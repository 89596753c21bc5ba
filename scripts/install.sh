#!/usr/bin/env bash
# Installs what building, testing and running need (Debian packages) and starts CUPS with the
# default print queue PDF, whose jobs land as PDF files in ~/PDF.
set -euo pipefail
need=()
for p in mono-devel xvfb xauth cups printer-driver-cups-pdf poppler-utils qpdf fonts-dejavu-core; do
  dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
if [ ${#need[@]} -gt 0 ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq
  apt-get install -y -qq "${need[@]}" >/dev/null
fi
running() { lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
if ! running; then
  cupsd
  for _ in $(seq 1 50); do running && break; sleep 0.2; done
fi
if ! lpstat -p PDF >/dev/null 2>&1; then
  lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
fi
lpadmin -d PDF
mkdir -p "$HOME/PDF"
