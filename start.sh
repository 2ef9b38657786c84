#!/usr/bin/env bash
# Builds everything, starts the stand-in server and then the program under Mono; the stand-in
# stops when the program closes.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build APIExample.slnx
source stubs/serve.sh
mono APIExample/bin/Debug/net48/APIExample.exe
