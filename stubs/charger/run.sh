#!/bin/bash
# Starts the charger stand-in (not part of the program): builds bin/ptyioctl.so and bin/Charger.exe
# here, then runs in the background socat, a linked pty pair whose near end PORT is where the
# program looks for serial ports, and Charger.exe on its far end ($CHARGER_PTY, default
# /tmp/charger-pty). Their PIDs go to $CHARGER_PTY.pid and their output to $CHARGER_PTY.log.
# The program must run with LD_PRELOAD=<this dir>/bin/ptyioctl.so to open the port.
# Usage: stubs/charger/run.sh [PORT [FIRMWARE_VERSION [START [SPEED]]]]
#        (defaults $CHARGER_PORT or /dev/ttyUSB0; 410; idle; 1). START is a start letter as the
#        program's "Se" command takes it (c charge, d discharge, m monitor, y cycle, F Generate
#        Fuel; upper case on the bananas alone), pressed on the charger as it starts; SPEED runs
#        the charge that many times faster (a charge of its 2200 mAh pack at 5 A takes about
#        half an hour at 1, a Generate Fuel run over two hours).
#        stubs/charger/run.sh stop                         (ends the two started last)
here=$(cd "$(dirname "$0")" && pwd)
far=${CHARGER_PTY:-/tmp/charger-pty}
if [ "$1" = stop ]; then
    [ -f "$far.pid" ] && kill $(cat "$far.pid") 2>/dev/null
    rm -f "$far.pid"
    exit 0
fi
bash "$0" stop
port=${1:-${CHARGER_PORT:-/dev/ttyUSB0}}
mkdir -p "$here/bin"
gcc -shared -fPIC -o "$here/bin/ptyioctl.so" "$here/ptyioctl.c" -ldl || exit 1
dotnet build "$here/Charger.vbproj" -nologo -v q -o "$here/bin" >"$far.build.log" 2>&1 || { cat "$far.build.log" >&2; exit 1; }
rm -f "$far"
socat pty,raw,echo=0,link="$port" pty,raw,echo=0,link="$far" >"$far.log" 2>&1 &
socat_pid=$!
for i in $(seq 50); do [ -e "$far" ] && break; sleep 0.1; done
mono "$here/bin/Charger.exe" "$far" "${2:-410}" "${@:3}" >>"$far.log" 2>&1 &
echo "$socat_pid $!" > "$far.pid"
for i in $(seq 100); do
    grep -q "charger stand-in on" "$far.log" && { echo "socat $socat_pid, charger $! on $port"; exit 0; }
    sleep 0.1
done
echo "charger stand-in did not start, see $far.log" >&2
exit 1
