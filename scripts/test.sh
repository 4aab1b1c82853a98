#!/bin/bash
# Builds the program and the tests, then runs every test under Mono (Xvfb when DISPLAY is unset).
cd "$(dirname "$0")/.."
dotnet build tests/PropertyManager.Tests.vbproj -c Debug -nologo -v q || exit 1
if [ -z "$DISPLAY" ]; then
  dfile=$(mktemp)
  Xvfb -displayfd 3 -screen 0 1280x1024x24 3>"$dfile" >/dev/null 2>&1 &
  xvfb=$!
  for i in $(seq 1 50); do [ -s "$dfile" ] && break; sleep 0.1; done
  export DISPLAY=:$(head -1 "$dfile")
fi
export MONO_IOMAP=all
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
mono "$runner" tests/bin/Debug/net48/PropertyManager.Tests.dll -noshadow -parallel none | tee bin-xunit.log
rc=${PIPESTATUS[0]}
[ -n "$xvfb" ] && kill $xvfb
# xunit's summary: "=== TEST EXECUTION SUMMARY ===" then "   Name  Total: N, Errors: E, Failed: F, Skipped: S"
line=$(grep -E 'Total: [0-9]+' bin-xunit.log | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
if [ -z "$line" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - failed - errors - skipped)) passed, $((failed + errors)) failed"
exit $rc
