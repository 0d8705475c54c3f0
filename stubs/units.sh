#!/bin/bash
# Stand-in for the serial line and the units on it: a socat pty pair whose one end is linked as
# the port the program opens (BRIDAZA_PORT, default /dev/ttyUSB0) and whose other end is served
# by the controllers stand-in (stubs/controllers). Its request log is $BRIDAZA_UNITS_DIR/log.
#   stubs/units.sh start [unit:model ...]   default: the units of the shipped INI
#   stubs/units.sh stop
here=$(cd "$(dirname "$0")" && pwd)
dir=${BRIDAZA_UNITS_DIR:-/tmp/bridaza-units}
port=${BRIDAZA_PORT:-/dev/ttyUSB0}

stop() {
    for p in controllers socat; do
        [ -f "$dir/$p.pid" ] && kill "$(cat "$dir/$p.pid")" 2>/dev/null
        rm -f "$dir/$p.pid"
    done
    rm -f "$port" "$dir/units"
}

case "$1" in
start)
    shift
    stop
    mkdir -p "$dir"
    [ $# -gt 0 ] || set -- 1:E5CC 2:E5CN 3:E5CC 4:E5CC 5:E5CN 6:E5CC 7:SDC15 8:SDC15
    socat pty,raw,echo=0,link="$port" pty,raw,echo=0,link="$dir/units" &
    echo $! > "$dir/socat.pid"
    for _ in $(seq 50); do [ -e "$port" ] && [ -e "$dir/units" ] && break; sleep 0.1; done
    mono "$here/controllers/bin/Debug/net48/controllers.exe" "$dir/units" "$@" > "$dir/log" 2>&1 &
    echo $! > "$dir/controllers.pid"
    ;;
stop)
    stop
    ;;
*)
    echo "usage: $0 start [unit:model ...] | stop" >&2
    exit 2
    ;;
esac
