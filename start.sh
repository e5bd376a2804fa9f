#!/usr/bin/env bash
# Starts SWXHelper beside the stand-in SolidWorks on a copy of a sample document (default: the
# sample part). Usage: ./start.sh [Bracket.SLDPRT|Frame.SLDASM|Bracket.SLDDRW|a path] [switch]
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/SWXHelper.vbproj -c Debug -v q -nologo
doc=${1:-Bracket.SLDPRT}; shift || true
work=${SWXHELPER_WORK:-$HOME/SWXHelper-documents}
mkdir -p "$work"
cp -n stubs/SolidWorks/samples/* "$work"/
# The PDF printer of 1-Click-Printing: start CUPS and add the cups-pdf queue when they are missing
# and this user may (printed pages land in ~/PDF).
if [ -x /usr/sbin/cupsd ] && ! lpstat -p PDF >/dev/null 2>&1; then
  lpstat -r 2>/dev/null | grep -qx "scheduler is running" || /usr/sbin/cupsd 2>/dev/null || true
  lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null || true
fi
[ -f "$doc" ] || doc="$work/$doc"
# The program names the user settings and its log after Environ("Username"): case counts here.
export SLDWORKS_OPEN=${SLDWORKS_OPEN:-$doc} MONO_IOMAP=all Username=${Username:-$(id -un)}
cd src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then exec mono SWXHelper.exe "$@"; fi
exec xvfb-run -a -s "-screen 0 1280x1024x24" mono SWXHelper.exe "$@"
