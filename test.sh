#!/usr/bin/env bash
# Builds the three parts, the stand-in server and the tests, starts the stand-in, runs every test
# under Mono with Xvfb as the display, then stops the stand-in.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build APIExample.slnx
source stubs/serve.sh
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
timeout 900 xvfb-run -a mono "$runner" tests/APIExample.Tests/bin/Debug/net48/APIExample.Tests.dll tests/ConsoleApp6.Tests/bin/Debug/net48/ConsoleApp6.Tests.dll
