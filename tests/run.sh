#!/usr/bin/env bash
# Builds the program and its tests, puts the stand-in receiver on the line, runs every test under
# Xvfb with the pty library preloaded, and takes the line down again.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/Form1Tests -nologo -v q
stubs/receiver.sh
trap 'stubs/receiver.sh stop' EXIT
xvfb-run -a -s "-screen 0 1280x1024x24" env LD_PRELOAD="$PWD/stubs/ptyioctl.so" \
    mono tests/Form1Tests/bin/Debug/net48/Form1Tests.exe -noColor
