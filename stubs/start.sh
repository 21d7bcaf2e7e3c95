#!/usr/bin/env bash
# Builds PC Timer and starts it under Mono, with the stand-ins of stubs/ beside it.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src/PCTimer.vbproj -v quiet -nologo
exec mono src/bin/Debug/net48/PCTimer.exe
