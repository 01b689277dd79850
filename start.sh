#!/usr/bin/env bash
# Builds the program and starts it under Mono, in a virtual display when there is none.
set -euo pipefail
cd "$(dirname "$0")"
# The stand-ins (FTP host, SQL Server, VELVEVO server) and the program's settings that point at them.
source stubs/standins.sh
dotnet build PeldeVia/src/PeldeVia.vbproj -c Release -nologo -v quiet
export MONO_IOMAP=all LANG=en_US.UTF-8
exe=PeldeVia/src/bin/Release/net48/PeldeVia.exe
if [ -n "${DISPLAY:-}" ]; then
  exec mono "$exe"
else
  exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe"
fi
