#!/usr/bin/env bash
# Builds the program and its stand-ins, then runs the tests (they need an X display: DISPLAY).
# Each test class runs in a process of its own, as the program runs alone on its UI thread.
set -uo pipefail
cd "$(dirname "$0")"
make -s -C stubs/StreamReader || exit 1
dotnet build tests/EasyBlindScan.Tests.vbproj -nologo -v q || exit 1
cd tests/bin/Debug
# A dialog that opens under the pointer can take a click under Mono: keep the pointer in a corner.
xdotool mousemove 0 0
passed=0 failed=0
for class in $(sed -n 's/^Public Class \([A-Za-z]*Tests\)$/\1/p' ../../*.vb); do
    MONO_IOMAP=all timeout 300 mono xunit.console.exe EasyBlindScan.Tests.dll -noappdomain -parallel none -class "EasyBlindScan.Tests.$class" > "$class.log" 2>&1
    grep -v '^ALSA' "$class.log" | sed -n '/\[FAIL\]/,/^  Finished/p'
    summary=$(grep 'Total:' "$class.log")
    echo "$class: ${summary:-no summary (crashed)}"
    total=$(sed -n 's/.*Total: \([0-9]*\),.*/\1/p' <<< "$summary")
    bad=$(sed -n 's/.*Errors: \([0-9]*\), Failed: \([0-9]*\),.*/\1 \2/p' <<< "$summary")
    if [ -z "$total" ]; then failed=$((failed + 1)); continue; fi
    failed=$((failed + ${bad% *} + ${bad#* }))
    passed=$((passed + total - ${bad% *} - ${bad#* }))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
