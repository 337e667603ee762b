#!/usr/bin/env bash
# Builds and starts the WT-2000 PC Interface, with the WT-2000 stand-in on /dev/ttyUSB0 and the
# modem line stand-in preloaded (see README.md). The stand-in stops when the program ends.
set -e
cd "$(dirname "$0")"
dotnet build src
dotnet build stubs/WT2000
gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl
socat PTY,link=/dev/ttyUSB0,raw,echo=0 EXEC:"mono stubs/WT2000/bin/Debug/net48/WT2000.exe" &
trap "kill $!" EXIT
while [ ! -e /dev/ttyUSB0 ]; do sleep 0.1; done
LD_PRELOAD=$PWD/stubs/modemlines.so mono src/bin/Debug/net48/WindowsApplication1.exe
