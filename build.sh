#!/usr/bin/env bash
# Builds everything (DartPro.slnx) and runs the tests under Mono on a virtual display.
# Ends with the line "N passed, N failed".
set -u
cd "$(dirname "$0")"
dotnet build DartPro.slnx -nologo -v q -clp:NoSummary || exit 1
out=tests/bin/Debug/net48
export LANG=en_US.UTF-8 MONO_IOMAP=all
xvfb-run -a mono $out/runner/xunit.console.exe $out/DartPro.Tests.dll -parallel none -noshadow 2>&1 | tee /tmp/dartpro-tests.log
rc=${PIPESTATUS[0]}
sum=$(grep -E "Total: [0-9]+" /tmp/dartpro-tests.log | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$sum"); failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$sum")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$sum"); skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$sum")
echo "$((total - failed - errors - skipped)) passed, $((failed + errors)) failed"
exit $rc
