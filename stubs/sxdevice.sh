#!/usr/bin/env bash
# Stand-in for the bus interface and decoder on the serial line, not part of the program.
# Usage: stubs/sxdevice.sh TYPE [--no-prog]   (TYPE = central unit type 1..5, as in the program)
# Builds the pty shim and the device, links a pseudo-terminal as $SXPORT (default /dev/ttyUSB0,
# a name that Mono lists as a serial port) and runs the device on its other side until stopped.
# Start the program with LD_PRELOAD=stubs/ptyshim.so so that Mono can open the pty.
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${SXPORT:-/dev/ttyUSB0}
[ "$here/ptyshim.so" -nt "$here/ptyshim.c" ] || gcc -shared -fPIC -o "$here/ptyshim.so" "$here/ptyshim.c" -ldl
exe=$here/SxDevice/bin/Debug/net48/SxDevice.exe
[ -f "$exe" ] || dotnet build -v q "$here/SxDevice" >&2
exec socat pty,raw,echo=0,link="$port" EXEC:"mono $exe $*"
