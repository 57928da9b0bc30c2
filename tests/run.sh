#!/bin/bash
# The README's test command: builds the program and the tests, starts the device side
# (stubs/device-up.sh), and runs the tests under Xvfb in xunit's console runner, from the tests'
# output folder, where the program finds its databases, its config and COM3. Each test runs in a
# process of its own, as the program itself runs once per start: its state is global (modules,
# default form instances, open links). Arguments: test classes to run (default: all).
set -uo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$ROOT/tests/WindowsApplication1.Tests.vbproj" -nologo -v q || exit 1
# The device stand-in logs each frame it takes: a test reads there which framing came.
export DEVICE_VERBOSE=1
"$ROOT/stubs/device-up.sh" || exit 1
trap '"$ROOT/stubs/device-up.sh" stop' EXIT
cd "$ROOT/tests/bin/Debug/net48"
# One test in a process of its own. The run ends once xunit has printed its summary: threads of
# the program may keep the process alive afterwards. Judged by that summary, as Mono may still
# crash while the process ends.
run_one() {
    setsid env MONO_IOMAP=all LD_PRELOAD="$ROOT/stubs/native/libwin32.so" LD_LIBRARY_PATH="$ROOT/stubs/native" \
        xvfb-run -a -s "-screen 0 1280x1024x24" \
        mono xunit.console.exe WindowsApplication1.Tests.dll -noappdomain -noshadow -method "$1" > run.log 2>&1 &
    local pid=$!
    for i in $(seq 600); do
        grep -q "=== TEST EXECUTION SUMMARY" run.log && { sleep 1; break; }
        kill -0 $pid 2>/dev/null || break
        sleep 0.5
    done
    kill -- -$pid 2>/dev/null; wait $pid 2>/dev/null
    grep -qE "Total: [1-9][0-9]*, Errors: 0, Failed: 0" run.log
}
passed=0; failed=0; failures=""
for f in "$ROOT"/tests/*.vb; do
    class=$(sed -n 's/^Public Class \([A-Za-z0-9_]*\).*/\1/p' "$f" | head -1)
    [ -n "$class" ] || continue
    if [ $# -gt 0 ] && [[ " $* " != *" $class "* ]]; then continue; fi
    for method in $(awk '/<(Fact|Theory)/ {t=1; next} t && /Public Sub/ {sub(/.*Public Sub /, ""); sub(/\(.*/, ""); print; t=0}' "$f"); do
        name="WindowsApplication1.Tests.$class.$method"
        # A test that fails is run once more: the screens poll on timers, and a click that lands
        # while a poll holds the link is refused as it would be for a user.
        if run_one "$name" || run_one "$name"; then
            passed=$((passed + 1)); echo "PASS $name"
        else
            failed=$((failed + 1)); failures="$failures $name"; echo "FAIL $name"; grep -vE "^\s+at " run.log | tail -15
        fi
    done
done
echo "$passed passed, $failed failed"
[ $failed -eq 0 ]
