#!/bin/bash
# Builds every project of ALRORIA.sln and runs every test under Mono, a test class a process; the
# last line says "N passed, N failed".
cd "$(dirname "$0")/../.."
dotnet build ALRORIA.sln -nologo -v q -nodeReuse:false || exit 1
out=ALRORIA/tests/bin/Debug/net48
# The program keeps its per-user files (PATH.TXT, layouts) under HOME: the tests get their own. They run
# under the locale README's start command gives the program.
export HOME=$(mktemp -d) MONO_IOMAP=all LANG=en_US.UTF-8
log=$(mktemp)
passed=0 failed=0
for cls in $(grep -ho "^Public Class [A-Za-z0-9]*Tests\b" ALRORIA/tests/*.vb | awk '{print $3}' | sort -u); do
    for try in 1 2; do
        (cd $out && exec setsid xvfb-run -a mono xunit.console.exe ALRORIA.Tests.dll -noshadow -noappdomain \
            -parallel none -verbose -class ALRORIA.Tests.$cls) >$log 2>&1 &
        pid=$!
        # Mono may fault natively in libgdiplus while finalizing fonts, and its crash reporter or its
        # finalizers may then hang: the class is stopped once it has its summary or has crashed.
        for ((t = 0; t < 900; t++)); do
            kill -0 $pid 2>/dev/null || break
            grep -qE "Total: [0-9]+|Native Crash Reporting" $log && { ((t < 890)) && t=890; }
            sleep 1
        done
        kill -KILL -- -$pid 2>/dev/null; wait $pid 2>/dev/null
        cat $log
        sum=$(grep -E "Total: [0-9]+" $log | tail -1)
        [ -n "$sum" ] || ((SECONDS > 3600)) && break
        echo; echo "$cls: Mono stopped before the summary (try $try)"
    done
    [ -z "$sum" ] && { failed=$((failed + 1)); continue; }
    total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$sum"); f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$sum")
    e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$sum"); s=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$sum")
    passed=$((passed + total - f - s)) failed=$((failed + f + e))
done
echo "$passed passed, $failed failed"
[ $failed -eq 0 ]
