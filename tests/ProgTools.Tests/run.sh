#!/usr/bin/env bash
# The README's test command: builds the program, the device stand-in and the tests, then runs the
# tests on a private Xvfb display with the pty shim preloaded and the program's settings in a
# scratch home.
set -e
cd "$(dirname "$0")/../.."
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build tests/ProgTools.Tests -v q -nologo
n=90
while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb; pkill -f "link=/dev/ttyUSB7" || true' EXIT
while [ ! -e /tmp/.X11-unix/X$n ]; do sleep 0.2; done
sleep 1  # the socket is there a moment before the server answers
export DOTNET_CLI_HOME=$HOME NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages}
DISPLAY=:$n HOME=$(mktemp -d) LD_PRELOAD=$PWD/stubs/ptyshim.so dotnet test tests/ProgTools.Tests --no-build -nologo "$@"
