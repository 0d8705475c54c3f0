#!/bin/bash
# Builds everything, then runs the library's and the program's tests under Mono (the program's
# under a virtual screen). The tests start and stop the controllers stand-in themselves.
set -e
cd "$(dirname "$0")"
./build.sh
export MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/serial/libptyioctl.so
runner=Bridaza/tests/bin/Debug/net48/xunit.console.exe
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" \
    GARVETIA/tests/bin/Debug/net48/GARVETIA.Tests.dll Bridaza/tests/bin/Debug/net48/Bridaza.Tests.dll -noshadow
