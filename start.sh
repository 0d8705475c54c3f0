#!/bin/bash
# Starts the program (built by build.sh) with the stand-ins: the controllers on /dev/ttyUSB0
# serving the INI's units (or the unit:model pairs given), the pty modem-line library and
# MONO_IOMAP. The stand-in stops when the program ends.
cd "$(dirname "$0")"
root=$PWD
stubs/units.sh start "$@" || exit 1
trap '"$root/stubs/units.sh" stop' EXIT
cd Bridaza/src/bin/Debug/net48
export MONO_IOMAP=all LD_PRELOAD=$root/stubs/serial/libptyioctl.so
if [ -n "$DISPLAY" ]; then
    mono Bridaza.exe
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono Bridaza.exe
fi
