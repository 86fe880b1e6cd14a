#!/bin/bash
# Builds the program and the tests, then runs the tests under Xvfb with a window manager (Form1's
# start-up runs on Activated), with a fresh home folder so no saved settings carry over.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q Tests.vbproj
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48" -name xunit.console.exe)
export HOME=$(mktemp -d) MONO_IOMAP=all
rm -rf games
out=$(mktemp)
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" sh -c "matchbox-window-manager -use_titlebar no & sleep 1; mono --debug '$runner' bin/Debug/net48/Tests.dll -noshadow $*" 2>&1 | tee "$out"
status=${PIPESTATUS[0]}
set -e
# The runner's summary as one closing line: "Tests: N passed, N failed, N skipped".
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$out" |
    awk '{ print "Tests: " $1 - $2 - $3 - $4 " passed, " $2 + $3 " failed, " $4 " skipped" }'
grep -q 'Total: [1-9]' "$out" || { echo "no test ran"; exit 1; }
exit "$status"
