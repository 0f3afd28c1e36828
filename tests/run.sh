#!/usr/bin/env bash
# The test command: builds the program, the stand-ins and the tests, then runs the tests under Mono
# on an X display (an Xvfb of its own when DISPLAY is unset). Extra arguments go to the xunit runner.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/DynoMonitor.Tests.vbproj -nologo -v q
mkdir -p stubs/bin && gcc -shared -fPIC -o stubs/bin/modemlines.so stubs/modemlines.c -ldl
if [ -z "$DISPLAY" ]; then
  Xvfb :97 -screen 0 1600x1000x24 >/dev/null 2>&1 & xvfb=$!
  trap 'kill $xvfb' EXIT
  export DISPLAY=:97; sleep 2
fi
MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/bin/modemlines.so \
  mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/bin/Debug/net48/DynoMonitor.Tests.dll -parallel none -noappdomain "$@"
