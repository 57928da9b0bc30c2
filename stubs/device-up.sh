#!/bin/sh
# Starts the device side only (for the start script and for tests): builds the Win32 stand-in
# (stubs/native/libwin32.so) and the device stand-in (stubs/device) when needed, makes the
# socat pty pair of the serial line, links the program's side as COM$DEVICE_COM in each folder
# of DEVICE_LINK_DIRS and as /dev/ttyUSB$DEVICE_COM, and starts the device stand-in on the other
# side and on the TCP/UDP loopback ports. Idempotent: when all of it is up it only renews the
# links. Returns once the stand-in is ready. Stop it with: stubs/device-up.sh stop
#
# Settings (environment):
#   DEVICE_COM=3                 the program's port is COM3
#   DEVICE_LINK_DIRS             folders the program runs in (default: src/bin/Debug/net48 and
#                                tests/bin/Debug/net48); "COM3" there resolves to the pty
#   DEVICE_TCP=5020 DEVICE_RTU_TCP=5021   Modbus TCP and RTU-over-TCP ports on 127.0.0.1
#   DEVICE_UDP=5020 DEVICE_RTU_UDP=5021   the same over UDP; answers go to 127.0.0.1:DEVICE_UDP_RX
#   DEVICE_UDP_RX=2000           the program's UDP receive (Rx) port
#   DEVICE_MODULES               the modules file (default stubs/device/modules.txt)
#   DEVICE_RUN                   state folder (default /tmp/device-standin-$DEVICE_COM)
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
N=${DEVICE_COM:-3}
RUN=${DEVICE_RUN:-/tmp/device-standin-$N}
LINK_DIRS=${DEVICE_LINK_DIRS:-"$ROOT/src/bin/Debug/net48 $ROOT/tests/bin/Debug/net48"}
NATIVE=$ROOT/stubs/native
DEVICE=$ROOT/stubs/device
EXE=$DEVICE/bin/Debug/net48/DeviceStandIn.exe
mkdir -p "$RUN"

alive() { [ -f "$RUN/$1.pid" ] && kill -0 "$(cat "$RUN/$1.pid")" 2>/dev/null; }

stop() {
    for p in device socat; do
        if alive $p; then kill "$(cat "$RUN/$p.pid")"; fi
        rm -f "$RUN/$p.pid"
    done
}

if [ "$1" = "stop" ]; then
    stop
    exit 0
fi

# Win32 stand-in: built when missing or older than its source; copied beside the program when it
# differs. A running program has both files mapped: each is renewed under a new inode (mv), never
# rewritten in place.
if [ ! -f "$NATIVE/libwin32.so" ] || [ "$NATIVE/win32.c" -nt "$NATIVE/libwin32.so" ]; then
    gcc -shared -fPIC -O2 -Wall -Wl,-soname,libwin32.so -o "$NATIVE/libwin32.so.$$" "$NATIVE/win32.c" -ldl
    mv -f "$NATIVE/libwin32.so.$$" "$NATIVE/libwin32.so"
fi
for d in $LINK_DIRS; do
    if [ -d "$d" ] && ! cmp -s "$NATIVE/libwin32.so" "$d/libwin32.so"; then
        cp -p "$NATIVE/libwin32.so" "$d/libwin32.so.$$"
        mv -f "$d/libwin32.so.$$" "$d/libwin32.so"
    fi
done

# Device stand-in: built when missing or older than any of its files.
if [ ! -f "$EXE" ] || [ -n "$(find "$DEVICE" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$EXE")" ]; then
    dotnet build "$DEVICE/DeviceStandIn.vbproj" -nologo -v q >"$RUN/build.log" 2>&1 || { cat "$RUN/build.log"; exit 1; }
fi

# Serial line: program side $RUN/COM$N, stand-in side $RUN/line$N.
if ! alive socat || [ ! -e "$RUN/COM$N" ]; then
    stop
    rm -f "$RUN/COM$N" "$RUN/line$N"
    setsid socat PTY,link="$RUN/COM$N",rawer,echo=0 PTY,link="$RUN/line$N",rawer,echo=0 >"$RUN/socat.log" 2>&1 &
    echo $! >"$RUN/socat.pid"
    i=0
    while [ ! -e "$RUN/COM$N" ] || [ ! -e "$RUN/line$N" ]; do
        i=$((i + 1)); [ $i -le 50 ] || { cat "$RUN/socat.log"; exit 1; }
        sleep 0.1
    done
fi
PTY=$(readlink "$RUN/COM$N")
for d in $LINK_DIRS; do
    mkdir -p "$d"
    ln -sfn "$PTY" "$d/COM$N"
done
# /dev/ttyUSBn makes the port show in My.Computer.Ports.SerialPortNames (needs root).
ln -sfn "$PTY" "/dev/ttyUSB$N" 2>/dev/null || echo "device-up: cannot link /dev/ttyUSB$N (not root?)" >&2

if ! alive device; then
    : >"$RUN/device.log"
    setsid mono "$EXE" --modules "${DEVICE_MODULES:-$DEVICE/modules.txt}" \
        --serial "$RUN/line$N" --line-of "$RUN/COM$N" \
        --tcp "${DEVICE_TCP:-5020}" --rtu-tcp "${DEVICE_RTU_TCP:-5021}" \
        --udp "${DEVICE_UDP:-5020}" --rtu-udp "${DEVICE_RTU_UDP:-5021}" --udp-reply "${DEVICE_UDP_RX:-2000}" \
        ${DEVICE_VERBOSE:+--verbose} >"$RUN/device.log" 2>&1 &
    echo $! >"$RUN/device.pid"
    i=0
    while ! grep -q '^ready' "$RUN/device.log"; do
        i=$((i + 1))
        if [ $i -gt 200 ] || ! alive device; then cat "$RUN/device.log"; exit 1; fi
        sleep 0.1
    done
fi
echo "device-up: COM$N -> $PTY, Modbus TCP 127.0.0.1:${DEVICE_TCP:-5020}, RTU over TCP 127.0.0.1:${DEVICE_RTU_TCP:-5021} (log $RUN/device.log)"
