#!/bin/bash
# Starts the stand-in FTP server (ftpserver.py) in the background on 127.0.0.1:21, after
# pointing the host names of the code's ftp:// addresses at this machine in /etc/hosts.
# Usage: stubs/ftp/run.sh [DATA_DIR]   (default /tmp/ftp-root; log in DATA_DIR.log)
here=$(cd "$(dirname "$0")" && pwd)
root=${1:-/tmp/ftp-root}
grep -q ' presets.example ftp.example' /etc/hosts || echo '127.0.0.1 presets.example ftp.example' >> /etc/hosts
port_open() { /usr/bin/python3 -c 'import socket; socket.create_connection(("127.0.0.1", 21), 1)' 2>/dev/null; }
if port_open; then echo "port 21 is already in use" >&2; exit 1; fi
/usr/bin/python3 "$here/ftpserver.py" "$root" >"$root.log" 2>&1 &
echo $! > "$root.pid"
for i in $(seq 50); do
    port_open && exit 0
    sleep 0.1
done
echo "ftp server did not start, see $root.log" >&2
exit 1
