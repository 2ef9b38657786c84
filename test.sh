#!/usr/bin/env bash
# Builds the three parts and the tests, then runs every test under Mono with Xvfb as the display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build APIExample.slnx
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
xvfb-run -a mono "$runner" tests/APIExample.Tests/bin/Debug/net48/APIExample.Tests.dll
