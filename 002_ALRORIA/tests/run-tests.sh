#!/bin/bash
# Builds every project of ALRORIA.sln and runs every test under Mono; the last line says
# "N passed, N failed".
set -o pipefail
cd "$(dirname "$0")/../.."
dotnet build ALRORIA.sln -nologo -v q -nodeReuse:false || exit 1
out=002_ALRORIA/tests/bin/Debug/net48
# The program keeps its per-user files (PATH.TXT, layouts) under HOME: the tests get their own.
export HOME=$(mktemp -d) MONO_IOMAP=all
log=$(mktemp)
(cd $out && xvfb-run -a mono xunit.console.exe ALRORIA.Tests.dll -noshadow -noappdomain -parallel none -verbose) 2>&1 | tee $log
sum=$(grep -E "Total: [0-9]+" $log | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$sum"); failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$sum")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$sum"); skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$sum")
[ -z "$sum" ] && { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
# Judged by the summary: Mono may still fault while finalizing forms after it.
[ $((failed + errors)) -eq 0 ]
