#!/usr/bin/env bash
# Builds TestI and its tests, starts the test servers (stubs/servers.sh), runs the tests under Xvfb.
set -e
cd "$(dirname "$0")/.."
bash stubs/servers.sh
dotnet build tests/TestI.Tests -v q -nologo
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/TestI.Tests/bin/Debug/net48/TestI.Tests.dll -parallel none
