#!/usr/bin/env bash
# Builds and starts the program with the stand-ins of stubs/: the controller stand-in on a COM port
# (arguments as for stubs/raldavex-device.sh, COM3 with its defaults when none are given), the
# modem-line library preloaded, and the program run through SerialLauncher. Needs DISPLAY.
set -e
cd "$(dirname "$0")"
dotnet build stubs/SerialLauncher -c Release
gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl
cd stubs/SerialLauncher/bin/Release/net48
bash ../../../../raldavex-device.sh "${@:-COM3}" &
trap "kill $!" EXIT
LANG=de_DE.UTF-8 MONO_IOMAP=all LD_PRELOAD="$PWD/../../../../modemlines.so" mono SerialLauncher.exe
