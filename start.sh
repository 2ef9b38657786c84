#!/usr/bin/env bash
# Builds everything and starts the program under Mono.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build APIExample.slnx
MONO_IOMAP=all mono 003_APIExample/src/bin/Debug/net48/APIExample.exe
