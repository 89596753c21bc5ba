#!/usr/bin/env bash
# Starts the options page in the host stand-in, on a fresh copy of the sample mailbox (the
# mail client's store); printing goes to the default queue PDF. Under Xvfb when there is no
# display.
set -euo pipefail
top=$(cd "$(dirname "$0")/.." && pwd)
bash "$top/scripts/install.sh"
dotnet build "$top/AutoPrintPro.slnx" -nologo -v quiet -clp:ErrorsOnly
store=$(mktemp -d)/Mailbox
cp -r "$top/stubs/Outlook/SampleMailbox" "$store"
export OUTLOOK_STORE="$store" MONO_IOMAP=all
echo "Mailbox: $store"
if [ -n "${DISPLAY:-}" ]; then
  mono "$top/bin/ElnetoHost.exe"
else
  xvfb-run -a mono "$top/bin/ElnetoHost.exe"
fi
