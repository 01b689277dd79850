#!/usr/bin/env bash
# Builds the program and starts it under Mono, in a virtual display when there is none.
set -euo pipefail
cd "$(dirname "$0")"
# The DAC host stand-in (Debian's python3-pyftpdlib) on 127.0.0.1:21 for the account ACCOUNT1.
bash stubs/FtpHost/ftphost.sh "${PELDEVIA_FTP_ROOT:-/var/tmp/peldevia/ftp}" "${PELDEVIA_FTP_ACCOUNT:-ACCOUNT1}" "${PELDEVIA_FTP_PASS:-hostpass}"
dotnet build 002_PeldeVia/src/PeldeVia.vbproj -c Release -nologo -v quiet
export MONO_IOMAP=all
exe=002_PeldeVia/src/bin/Release/net48/PeldeVia.exe
if [ -n "${DISPLAY:-}" ]; then
  exec mono "$exe"
else
  exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe"
fi
