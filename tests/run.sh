#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins the tests use, and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
bash stubs/start.sh
# The tests change the program's data files beside it, so each run starts from a fresh copy.
rm -rf tests/bin/Debug/net48
dotnet build tests/WindowsApplication1.Tests.vbproj -v q -nologo
cd tests/bin/Debug/net48
# Mono's Windows Forms can crash in a finalizer after the runner is done, so the runner's own
# summary decides the result.
MONO_IOMAP=all xvfb-run -a mono xunit.console.exe WindowsApplication1.Tests.dll -noshadow -noappdomain 2>&1 | tee /tmp/xunit.out || true
summary=$(sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/p' /tmp/xunit.out)
[ -n "$summary" ] || { echo "no test summary"; exit 1; }
read -r total errors failed skipped <<< "$summary"
echo "tests: $((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
[ "$total" -gt 0 ] && [ "$((errors + failed))" -eq 0 ]
