#!/usr/bin/env bash
# Installs what is needed, builds every project and runs every test under Mono and Xvfb,
# printing to the CUPS queue PDF. Ends with the line "N passed, M failed".
set -euo pipefail
top=$(cd "$(dirname "$0")/.." && pwd)
bash "$top/scripts/install.sh"
cd "$top"
dotnet build AutoPrintPro.slnx -nologo -v quiet -clp:ErrorsOnly
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The tests get a home of their own (settings, app data), while the print queue still writes
# the jobs into the real owner's ~/PDF.
export PRINT_OUTPUT_DIR="$HOME/PDF"
export HOME=$(mktemp -d)
export MONO_IOMAP=all
set +e
xvfb-run -a mono "$runner" bin/Tests.dll -noshadow -xml "$HOME/results.xml" "$@"
code=$?
set -e
python3 - "$HOME/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
except Exception:
    print("0 passed, 1 failed")
PY
exit $code
