#!/usr/bin/env bash
# Installs what the program and its tests need, builds both, and runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."

apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth fonts-ipafont-gothic \
	cups printer-driver-cups-pdf poppler-utils xdotool

# The printer: CUPS's PDF printer, which writes each job as a PDF into ~/PDF.
pgrep -x cupsd >/dev/null || cupsd
for try in $(seq 30); do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd
lpadmin -d PDF

dotnet build tests/MechamonType.Tests.vbproj

# The runner takes no options: Form1_Load opens the file that the command line names, here the
# test assembly itself. The tests turn parallel runs off themselves.
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The program's End stops the runner with exit code 0 and no summary, which must count as a failure.
xvfb-run -a -s "-screen 0 1024x768x24" mono "$runner" "$PWD/tests/bin/Debug/net48/MechamonType.Tests.dll" \
	| tee tests/bin/results.txt
grep -q "=== TEST EXECUTION SUMMARY ===" tests/bin/results.txt
