#!/usr/bin/env bash
# Starts the PDF print helper on one PDF: prints it to the default queue with the settings of the
# AutoPrintPro section (as CRule.Print runs it). Usage: scripts/print-pdf.sh file.pdf
set -euo pipefail
top=$(cd "$(dirname "$0")/.." && pwd)
bash "$top/scripts/install.sh"
dotnet build "$top/PrintHelperEx/PrintHelperEx.vbproj" -nologo -v quiet -clp:ErrorsOnly
MONO_IOMAP=all xvfb-run -a mono "$top/bin/PrintHelperEx.exe" "$(realpath "$1")"
