#!/usr/bin/env bash
# The README's test command: builds the program, the device stand-in and the tests, then runs the
# tests under Xvfb with the pty shim preloaded and the program's settings in a scratch home.
set -e
cd "$(dirname "$0")/../.."
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build tests/ProgTools.Tests -v q -nologo
export DOTNET_CLI_HOME=$HOME NUGET_PACKAGES=${NUGET_PACKAGES:-$HOME/.nuget/packages}
HOME=$(mktemp -d) LD_PRELOAD=$PWD/stubs/ptyshim.so xvfb-run -a -s "-screen 0 1280x1024x24" \
    dotnet test tests/ProgTools.Tests --no-build -nologo "$@"
