#!/usr/bin/env bash
# Builds PC Timer and starts it under Mono, with the stand-ins of stubs/ beside it: the stand-in
# update server (stubs/update-server) runs on 127.0.0.1:8723 while the program does.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build src/PCTimer.vbproj -v quiet -nologo
rm -f stubs/update-server/pctimer.zip
(cd stubs/update-server/package && python3 -m zipfile -c ../pctimer.zip .)
python3 -m http.server 8723 --bind 127.0.0.1 --directory stubs/update-server >/dev/null 2>&1 &
trap 'kill $!' EXIT
mono src/bin/Debug/net48/PCTimer.exe
