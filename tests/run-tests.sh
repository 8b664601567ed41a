#!/usr/bin/env bash
# Builds the program and its tests, then runs them under Mono on a private X display with a window
# manager (openbox: it carries out the Min button), the null sound card of stubs/alsa-null.conf
# and the modem-control lines of stubs/tiocm.c for the socat links.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/18F45K22.Tests.vbproj -c Release -nologo -v q
cc -shared -fPIC -o stubs/tiocm.so stubs/tiocm.c -ldl
export ALSA_CONFIG_PATH=/usr/share/alsa/alsa.conf:$PWD/stubs/alsa-null.conf
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)/xunit.console.exe
xvfb-run -a -s "-screen 0 1024x768x24" bash -c "openbox >/dev/null 2>&1 & sleep 1; LD_PRELOAD=$PWD/stubs/tiocm.so mono '$runner' tests/bin/Release/net48/18F45K22.Tests.dll ${XUNIT_ARGS:-}"
