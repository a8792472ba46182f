#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins the tests use, and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
bash stubs/start.sh
dotnet build tests/WindowsApplication1.Tests.vbproj -v q -nologo
cd tests/bin/Debug/net48
set +e
MONO_IOMAP=all xvfb-run -a mono xunit.console.exe WindowsApplication1.Tests.dll -noshadow | tee /tmp/xunit.out
rc=${PIPESTATUS[0]}
set -e
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/p' /tmp/xunit.out |
  awk '{ print "tests: " ($1 - $2 - $3 - $4) " passed, " ($2 + $3) " failed, " $4 " skipped" }'
exit $rc
