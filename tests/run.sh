#!/bin/bash
# Builds the program and its tests, then runs the tests inside the stand-in Windows (stubs/xp.sh)
# with a home of their own, on the display that DISPLAY names or on a new Xvfb.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/talsavik.Tests.vbproj -c Release -nologo -v q
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe)
export HOME=$(mktemp -d) SSC_ROOT=
trap 'rm -rf "$HOME"' EXIT
run() { timeout 1200 bash stubs/xp.sh mono "$runner" tests/bin/Release/net48/talsavik.Tests.dll -noshadow -parallel none "$@"; }
if [ -n "$DISPLAY" ]; then run "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" bash -c "$(declare -f run); runner='$runner'; run $*"; fi | tee "$HOME/out.txt"
status=${PIPESTATUS[0]}
awk '/Total: /{gsub(",",""); for (i=1;i<=NF;i++) v[$i]=$(i+1); print v["Total:"]-v["Failed:"]-v["Errors:"]-v["Skipped:"] " passed, " v["Failed:"]+v["Errors:"] " failed"}' "$HOME/out.txt"
exit $status
