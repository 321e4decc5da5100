#!/usr/bin/env bash
# Builds both parts, the stand-ins and the tests, then runs the tests under Mono (with Xvfb and openbox when
# there is no display) inside a private mount namespace in which every serial port of this machine is the
# pseudo-terminal of the sensor stand-in, so no serial device of the machine is ever opened.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/UDSProg.Tests -v q -nologo
dotnet build stubs/Sensor -v q -nologo >/dev/null
mkdir -p stubs/obj && gcc -shared -fPIC -o stubs/obj/libptyioctl.so stubs/ptyioctl.c -ldl
pids=()
trap 'kill ${pids[@]} 2>/dev/null || :' EXIT
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:97
  Xvfb $DISPLAY -screen 0 1280x1024x24 >/dev/null 2>&1 & pids+=($!); sleep 1
  openbox >/dev/null 2>&1 & pids+=($!); sleep 1
fi
export LANG=de_DE.UTF-8 MONO_IOMAP=all PATH="$PWD/stubs:$PATH" SENSOR_PROTOKOLL=$PWD/stubs/obj/sensor.log
: > "$SENSOR_PROTOKOLL"
mono stubs/Sensor/bin/Debug/net48/Sensor.exe "$(head -1 UDSProg/Zusatzdateien/Sensoren.dat | cut -d, -f5)" \
  "P42-T4N-AD-1C06000E (V1.0)" 1400 > "$SENSOR_PROTOKOLL" < /dev/null & pids+=($!)
until [ -s "$SENSOR_PROTOKOLL" ]; do sleep 0.2; done
unshare -m sh -c 'set -e; for d in /dev/ttyS* /dev/ttyUSB* /dev/ttyACM*; do if [ -e "$d" ]; then mount --bind "$1" "$d"; fi; done
  LD_PRELOAD="$PWD/stubs/obj/libptyioctl.so" exec mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/UDSProg.Tests/bin/Debug/net48/UDSProg.Tests.dll' sh "$(head -1 "$SENSOR_PROTOKOLL")"
