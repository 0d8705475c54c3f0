#!/bin/bash
# Builds the library, the program, the example, the stand-ins and the tests.
set -e
cd "$(dirname "$0")"
for project in GARVETIA/example/Example.vbproj stubs/controllers/controllers.vbproj \
               GARVETIA/tests/GARVETIA.Tests.vbproj Bridaza/tests/Bridaza.Tests.vbproj; do
    dotnet build -nologo -v quiet "$project"
done
gcc -shared -fPIC -O2 -o stubs/serial/libptyioctl.so stubs/serial/ptyioctl.c -ldl
