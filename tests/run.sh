#!/usr/bin/env bash
# Builds the program and its tests, then runs every test under a virtual display.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/VOEP.Tests -c Release -nologo -v q
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
out=$(mktemp)
# The tests' databases and settings go to a folder of their own, removed afterwards.
scratch=$(mktemp -d)
trap 'rm -rf "$scratch" "$out"' EXIT
# The runner's own exit code is not used: at exit Mono finalizes the test's leftover windows after
# their display is gone, which can end the process with an error once every test has run.
TMPDIR="$scratch" MONO_IOMAP=all xvfb-run -a mono "$runner" tests/VOEP.Tests/bin/Release/net48/VOEP.Tests.dll -parallel none -noappdomain 2>&1 | tee "$out" || true
summary=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$out" | tail -n 1)
total=$(echo "$summary" | sed 's/Total: \([0-9]*\).*/\1/')
errors=$(echo "$summary" | sed 's/.*Errors: \([0-9]*\).*/\1/')
failed=$(echo "$summary" | sed 's/.*Failed: \([0-9]*\).*/\1/')
skipped=$(echo "$summary" | sed 's/.*Skipped: \([0-9]*\).*/\1/')
[ -n "$summary" ] || { echo "tests: no summary from the runner"; exit 1; }
echo "Tests: $((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
[ "$total" -gt 0 ] && [ "$failed" -eq 0 ] && [ "$errors" -eq 0 ]
