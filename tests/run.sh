#!/usr/bin/env bash
# Builds both parts and the tests, then runs the tests under Mono (with Xvfb and openbox when there is no display).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/UDSProg.Tests -v q -nologo
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:97
  Xvfb $DISPLAY -screen 0 1280x1024x24 >/dev/null 2>&1 & x=$!; sleep 1
  openbox >/dev/null 2>&1 & o=$!; sleep 1
  trap 'kill $x $o 2>/dev/null || :' EXIT
fi
export LANG=de_DE.UTF-8 MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe tests/UDSProg.Tests/bin/Debug/net48/UDSProg.Tests.dll
