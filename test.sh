#!/usr/bin/env bash
# Builds every part and runs the tests under Mono (with a virtual X display for the forms).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build MirDotNet.slnx -c Release -nologo -v q
RUNNER="$(find ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 -name xunit.console.exe | head -1)"
cd tests/bin/Release/net48
xvfb-run -a mono "$RUNNER" Tests.dll -parallel none
