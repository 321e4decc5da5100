#!/usr/bin/env bash
# Starts UDSProg as the setup leaves it: builds, installs Zusatzdateien into the data folder through the
# custom action's example host, starts Xvfb and openbox when there is no display, and runs the program under
# Mono in a private mount namespace in which every serial port of this machine is a pseudo-terminal.
# By default the sensor stand-in (stubs/Sensor) answers there with the factory settings of the newer sensor in
# Sensoren.dat; type a distance in mm and Enter to change what it measures. --offline: nothing answers there.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build UDSProg/src -v q -nologo >/dev/null
dotnet build CustomAction/Beispiel -v q -nologo >/dev/null
dotnet build stubs/Sensor -v q -nologo >/dev/null
mkdir -p stubs/obj && gcc -shared -fPIC -o stubs/obj/libptyioctl.so stubs/ptyioctl.c -ldl
case "${LANG:-C}" in C*|POSIX) export LANG=de_DE.UTF-8 ;; esac
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
pids=()
trap 'kill ${pids[@]} 2>/dev/null || :' EXIT
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:98
  Xvfb $DISPLAY -screen 0 1280x1024x24 >/dev/null 2>&1 & pids+=($!); sleep 1
  openbox >/dev/null 2>&1 & pids+=($!); sleep 1
fi
mono CustomAction/Beispiel/bin/Debug/net48/Installieren.exe UDSProg
if [ "${1:-}" = --offline ]; then
  exec 3< <(python3 -c 'import os, pty
m, s = pty.openpty(); print(os.ttyname(s), flush=True)
while os.read(m, 4096): pass')
else
  exec 3< <(exec mono stubs/Sensor/bin/Debug/net48/Sensor.exe "$(head -1 UDSProg/Zusatzdateien/Sensoren.dat | cut -d, -f5)" \
    "P42-T4N-AD-1C06000E (V1.0)" 1500)
fi
pids+=($!)
read -r pty <&3
cat <&3 & pids+=($!)
unshare -m sh -c 'set -e; for d in /dev/ttyS* /dev/ttyUSB* /dev/ttyACM*; do if [ -e "$d" ]; then mount --bind "$1" "$d"; fi; done
  LD_PRELOAD="$PWD/stubs/obj/libptyioctl.so" exec mono UDSProg/src/bin/Debug/net48/UDSProg.exe' sh "$pty"
