#!/usr/bin/env bash
# Builds SWXHelper, the stand-ins in stubs/ and the tests, then runs the tests under Mono and Xvfb,
# one at a time: they share the program's globals (swApp, swModelDoc) and its open forms.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/SWXHelper.Tests/SWXHelper.Tests.vbproj -c Debug -v q -nologo
out=tests/SWXHelper.Tests/bin/Debug/net48
runner=$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe)
log=$(mktemp)
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
  mono "$runner" "$out/SWXHelper.Tests.dll" -noshadow -parallel none "$@" 2>&1 | tee "$log"
# A test that reached the program's End would stop the runner without its summary.
summary=$(grep -E 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' "$log" | tail -1) ||
  { echo "the test run ended without its summary"; exit 1; }
read -r total errors failed skipped < <(echo "$summary" | sed -E 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/')
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
[ "$((errors + failed))" -eq 0 ]
