#!/bin/bash
# The README's test command: builds the program and the tests, starts the device side
# (stubs/device-up.sh), and runs every test under Xvfb in xunit's console runner, from the
# tests' output folder, where the program finds its databases, its config and COM3.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$ROOT/tests/WindowsApplication1.Tests.vbproj" -nologo -v q
"$ROOT/stubs/device-up.sh"
trap '"$ROOT/stubs/device-up.sh" stop' EXIT
cd "$ROOT/tests/bin/Debug/net48"
MONO_IOMAP=all LD_PRELOAD="$ROOT/stubs/native/libwin32.so" LD_LIBRARY_PATH="$ROOT/stubs/native" \
    timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe WindowsApplication1.Tests.dll -noappdomain -noshadow "$@"
