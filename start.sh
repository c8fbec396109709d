#!/usr/bin/env bash
# The start command: builds the program, starts its stand-ins (the FTP server, the charger on a
# serial pty at /dev/ttyUSB0, the browser and reader on PATH), runs the program under Xvfb on
# display :99, and ends the stand-ins when the program ends. CHARGER_START (a start letter) and
# CHARGER_SPEED (a time factor) have the charger start a run as it starts (README).
set -u
cd "$(dirname "$0")"
dotnet build src/FENVOVO.vbproj -nologo -v q || exit 1
# A new server folder starts from the seed: one web preset, one error log and one PC error log.
[ -d /tmp/ftp-root ] || cp -r stubs/ftp/seed /tmp/ftp-root
bash stubs/ftp/run.sh /tmp/ftp-root || exit 1
bash stubs/charger/run.sh /dev/ttyUSB0 410 ${CHARGER_START:+"$CHARGER_START" "${CHARGER_SPEED:-1}"} || { kill "$(cat /tmp/ftp-root.pid)"; exit 1; }
export PATH="$PWD/stubs/bin:$PATH" MONO_IOMAP=all
(cd src/bin/Debug/net48 && LD_PRELOAD="$OLDPWD/stubs/charger/bin/ptyioctl.so" \
    xvfb-run -n "${XVFB_DISPLAY:-99}" -s "-screen 0 1280x1024x24 -ac" mono FENVOVO.exe "$@")
kill "$(cat /tmp/ftp-root.pid)" 2>/dev/null
bash stubs/charger/run.sh stop
