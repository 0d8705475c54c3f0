#!/bin/bash
# Builds the library, the program, the example, the stand-ins and the tests.
set -e
cd "$(dirname "$0")"
for project in 001_GARVETIA/example/Example.vbproj stubs/controllers/controllers.vbproj \
               001_GARVETIA/tests/GARVETIA.Tests.vbproj 002_Bridaza/tests/Bridaza.Tests.vbproj; do
    dotnet build -nologo -v quiet "$project"
done
gcc -shared -fPIC -O2 -o stubs/serial/libptyioctl.so stubs/serial/ptyioctl.c -ldl
