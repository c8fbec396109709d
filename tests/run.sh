#!/usr/bin/env bash
# The test command: builds src/ and the tests, starts the stand-ins (the FTP server and the charger
# on a serial pty at /dev/ttyUSB0), runs the tests under Xvfb with Mono (with their own HOME, so
# the program's settings start empty), then stops the stand-ins.
# -noreset: the test process opens, closes and reopens the display; a server that resets when its
# last client leaves refuses the reopen on a busy machine.
set -u
cd "$(dirname "$0")/.."
dotnet build tests/FENVOVO.Tests.vbproj -nologo -v q || exit 1
rm -rf /tmp/ftp-test
bash stubs/ftp/run.sh /tmp/ftp-test || exit 1
bash stubs/charger/run.sh /dev/ttyUSB0 410 - 100 || { kill "$(cat /tmp/ftp-test.pid)"; exit 1; }
export FTP_ROOT=/tmp/ftp-test PATH="$PWD/stubs/bin:$PATH" MONO_IOMAP=all
rm -rf /tmp/fenvovo-test-home
HOME=/tmp/fenvovo-test-home LD_PRELOAD="$PWD/stubs/charger/bin/ptyioctl.so" xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/FENVOVO.Tests.dll -parallel none
rc=$?
kill "$(cat /tmp/ftp-test.pid)" 2>/dev/null
bash stubs/charger/run.sh stop
exit $rc
