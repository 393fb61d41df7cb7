#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under German culture, with
# backslash paths mapped and the modem-line stand-in preloaded. Needs a display (DISPLAY).
set -e
cd "$(dirname "$0")/.."
dotnet build tests -c Release
gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl
cd tests/bin/Release/net48
LANG=de_DE.UTF-8 MONO_IOMAP=all LD_PRELOAD="$PWD/../../../../stubs/modemlines.so" \
  timeout 900 mono xunit.console.exe Raldavex.Tests.dll -noappdomain -parallel none
