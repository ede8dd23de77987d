#!/usr/bin/env bash
# The README's test command: builds the program, the device stand-in and the tests, then runs the
# tests on a private Xvfb display with the pty shim preloaded and the program's settings in a
# scratch home.
set -e
cd "$(dirname "$0")/../.."
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build tests/ProgTools.Tests -v q -nologo
# Xvfb picks a free display and writes its number to the pipe once it accepts connections; a
# start that ends without a number is shown and tried again.
ready=$(mktemp -u)
mkfifo "$ready"
trap 'kill $xvfb; rm -f "$ready" "$ready.log"; pkill -f "link=/dev/ttyUSB7" || true' EXIT
for try in 1 2 3; do
    Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$ready" >"$ready.log" 2>&1 &
    xvfb=$!
    read -r n <"$ready" && break
    cat "$ready.log" >&2
done
export DOTNET_CLI_HOME=$HOME NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages}
# Without a sound card, each of the program's beeps leaves a thread spinning in Mono's sound
# player; a null ALSA device lets the beeps end, so that the CPU stays free for the later tests.
home=$(mktemp -d)
echo 'pcm.!default { type null }' >"$home/asound.conf"
export ALSA_CONFIG_PATH=$home/asound.conf
DISPLAY=:$n HOME=$home LD_PRELOAD=$PWD/stubs/ptyshim.so dotnet test tests/ProgTools.Tests --no-build -nologo "$@"
