#!/bin/sh
# The README's start command: starts the device side (stubs/device-up.sh: the Win32 stand-in,
# the socat serial line linked as COM$DEVICE_COM, the device stand-in on it and on the TCP/UDP
# loopback ports), then the program in its working folder with MONO_IOMAP=all and the Win32
# stand-in preloaded (its dllmap target, and the pty fix for SerialPort.Open). Without a
# DISPLAY the program runs under xvfb-run. Builds the program first if it is not built.
# Arguments are passed to the program. The device side keeps running afterwards; stop it with
# stubs/device-up.sh stop.
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
OUT=$ROOT/src/bin/Debug/net48

if [ ! -f "$OUT/WindowsApplication1.exe" ]; then
    dotnet build "$ROOT/src/WindowsApplication1.vbproj" -nologo -v q
fi
"$ROOT/stubs/device-up.sh"

cd "$OUT"
set -- env MONO_IOMAP=all LD_PRELOAD="$ROOT/stubs/native/libwin32.so" LD_LIBRARY_PATH="$ROOT/stubs/native${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" \
    mono WindowsApplication1.exe "$@"
if [ -z "$DISPLAY" ]; then
    exec xvfb-run -a "$@"
fi
exec "$@"
