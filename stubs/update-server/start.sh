#!/bin/bash
# Stand-in for the vendor's update servers (download.example, vendor.example,
# download.vendor.example, download.nordwind.example). The program keeps its URLs;
# this points those host names at 127.0.0.1 in /etc/hosts and serves a folder with
# Python's http.server on 127.0.0.1:80. The paths do not collide between hosts, so
# one tree rooted at / serves them all (default: www/ beside this script):
#   /download/channeltool/VersionsCheckServer.ddc         program version (0.7.0.1)
#   /download/channeltool/ver0.7.0.2/setup.exe            placeholder installer
#   /download/ddtool/ddcg/upgradeCheck.txt (+debug)       transponder list version (2)
#   /download/ddtool/ddcg/2/filelist.ddc and its files    transponder lists, version 2
#   /download/tools/upgrade/upgradeCheck.txt (+debug)     same version, other host
# Usage: start.sh [FOLDER]   start (or keep) the server for FOLDER; a running server
#                            for another folder is stopped and replaced
#        start.sh --stop     stop the server this script started
# The pid goes to $UPDATE_SERVER_PID (default /tmp/update-server.pid), the served
# folder to the same path + .dir, the log to /tmp/update-server.log.
set -euo pipefail

HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
PIDFILE="${UPDATE_SERVER_PID:-/tmp/update-server.pid}"
DIRFILE="$PIDFILE.dir"
HOSTS="download.example vendor.example download.vendor.example download.nordwind.example"

running() { [ -f "$PIDFILE" ] && kill -0 "$(cat "$PIDFILE")" 2>/dev/null; }
port_open() { (exec 3<>/dev/tcp/127.0.0.1/80) 2>/dev/null; }

stop() {
    if running; then
        kill "$(cat "$PIDFILE")"
        for _ in $(seq 50); do running || break; sleep 0.1; done
    fi
    rm -f "$PIDFILE" "$DIRFILE"
}

if [ "${1:-}" = "--stop" ]; then stop; exit 0; fi

DIR="$(cd "${1:-$HERE/www}" && pwd)"

# Host names -> 127.0.0.1, once each.
for h in $HOSTS; do
    grep -Eq "^127\.0\.0\.1[[:space:]]+(.*[[:space:]])?$h([[:space:]]|\$)" /etc/hosts \
        || echo "127.0.0.1 $h" >> /etc/hosts
done

if running; then
    if [ "$(cat "$DIRFILE" 2>/dev/null)" = "$DIR" ] && port_open; then
        echo "update server already running (pid $(cat "$PIDFILE")) for $DIR"
        exit 0
    fi
    stop
fi

if port_open; then
    echo "port 80 on 127.0.0.1 is taken by another program" >&2
    exit 1
fi

PY="$(command -v python3 || echo /usr/bin/python3)"
nohup "$PY" -m http.server 80 --bind 127.0.0.1 --directory "$DIR" \
    >/tmp/update-server.log 2>&1 </dev/null &
echo $! > "$PIDFILE"
echo "$DIR" > "$DIRFILE"

for _ in $(seq 100); do
    if port_open; then
        echo "update server running (pid $(cat "$PIDFILE")) for $DIR"
        exit 0
    fi
    running || break
    sleep 0.1
done
echo "update server did not start, see /tmp/update-server.log" >&2
exit 1
