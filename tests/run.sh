#!/usr/bin/env bash
# Builds the solution and runs the VB xunit tests under Mono (and Xvfb, for the forms).
set -uo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build EvrilorLNS.sln -nologo -v q || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
out=tests/EvrilorTests/bin/Debug/net48
# The runner sits beside the program in the tests' folder, where the program finds its files.
cp "$packages"/xunit.runner.console/2.9.3/tools/net48/xunit.* "$out"/
log=$(mktemp)
xvfb-run -a mono "$out/xunit.console.exe" "$out/Evrilor.Tests.dll" -noappdomain 2>&1 | tee "$log"
summary=$(grep -E "Total: [0-9]+" "$log" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary")
skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$summary")
if [ -z "$summary" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - failed - skipped - errors)) passed, $((failed + errors)) failed"
[ "$((failed + errors))" -eq 0 ] && [ "$total" -gt 0 ]
