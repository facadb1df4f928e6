#!/usr/bin/env bash
# Starts the program with the IR board stand-in: builds both and the modem-line shim, brings up
# the pseudo-terminal link (socat) with the program's end at /dev/ttyUSB9 and the board's at
# /tmp/irboard, starts the program on it, and runs the stand-in in this terminal, where a code
# such as "NEC 20DF10EF" is typed. Ctrl-D ends all three. Run as root (the /dev name).
set -e
cd "$(dirname "$0")/.."
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build src -nologo -v q
dotnet build stubs/IrBoard -nologo -v q
socat pty,raw,echo=0,link=/dev/ttyUSB9 pty,raw,echo=0,link=/tmp/irboard &
link=$!
trap 'kill $link $app 2>/dev/null' EXIT
while [ ! -e /tmp/irboard ]; do sleep 0.1; done
LD_PRELOAD=$PWD/stubs/ptyshim.so mono src/bin/Debug/net48/WindowsApplication1.exe &
app=$!
mono stubs/IrBoard/bin/Debug/net48/IrBoard.exe /tmp/irboard
