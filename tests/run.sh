#!/usr/bin/env bash
# Builds the program, the board stand-in, the modem-line shim and the tests, and runs the tests
# on a display (DISPLAY), as root (the link's /dev name), with socat installed (README).
set -e
cd "$(dirname "$0")/.."
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build tests -nologo -v q
cd tests/bin/Debug/net48
LD_PRELOAD=$OLDPWD/stubs/ptyshim.so mono WindowsApplication1.Tests.exe
