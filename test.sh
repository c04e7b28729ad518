#!/bin/bash
# Builds the WiimoteLib stand-in, both programs and wiifiz's tests, then runs the tests under
# Mono and a virtual X server, one at a time: they share WinForms state and the working directory.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 002_WiiPresenter/src/WiiPresenter.csproj
dotnet build 001_wiifiz/tests/wiifiz.Tests.vbproj
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
cd 001_wiifiz/tests/bin/Debug/net48
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" wiifiz.Tests.dll -parallel none
