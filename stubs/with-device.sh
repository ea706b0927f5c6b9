#!/usr/bin/env bash
# Runs a command beside the stand-in for the timing device (DeviceStandIn.vb, not the device):
# socat makes a pty, links it where the program lists serial ports, and joins it to the stand-in.
# MONO_CONFIG names a copy of /etc/mono/config in which Mono's set_signal (DTR/RTS) is mapped to
# isatty, since the real one fails on a pty and SerialPort.Open would fail with it.
# Usage: stubs/with-device.sh COMMAND...   (NANO_PORT and NANO_RECORDS change the port and records)
set -u
here=$(cd "$(dirname "$0")" && pwd)
port=${NANO_PORT:-/dev/ttyUSB0}
records=${NANO_RECORDS:-$here/records.txt}
work=$(mktemp -d)
awk '/dll="MonoPosixHelper"/ { print "\t<dllmap dll=\"MonoPosixHelper\"><dllentry dll=\"libc.so.6\" name=\"set_signal\" target=\"isatty\"/></dllmap>" } { print }' \
  /etc/mono/config > "$work/mono.config"
export MONO_CONFIG=$work/mono.config
dotnet build "$here/DeviceStandIn.vbproj" -nologo -v q -o "$work/device" > "$work/build.log" || { cat "$work/build.log"; exit 1; }
socat PTY,link="$port",raw,echo=0 EXEC:"mono $work/device/DeviceStandIn.exe $records" &
device=$!
for _ in $(seq 50); do [ -e "$port" ] && break; sleep 0.1; done
"$@"
status=$?
kill "$device" 2>/dev/null
wait "$device" 2>/dev/null
rm -rf "$work"
exit $status
