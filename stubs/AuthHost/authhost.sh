#!/usr/bin/env bash
# Stand-in for the authentication host (the AuthSite setting), where Host Settings' Authorize and the
# main window's Authenticate sign in: a real FTP server (Debian's python3-pyftpdlib) on its own
# loopback address, holding no account, so every sign-in is refused.
# Usage: authhost.sh [ADDRESS] [PORT]   (starts in the background; waits until it answers)
set -euo pipefail
address=${1:-127.0.0.2} port=${2:-21}
if ! (exec 3<>"/dev/tcp/$address/$port") 2>/dev/null; then
  nohup /usr/bin/python3 -c '
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer
FTPHandler.authorizer = DummyAuthorizer()
FTPServer((sys.argv[1], int(sys.argv[2])), FTPHandler).serve_forever()' "$address" "$port" >/dev/null 2>&1 &
  for _ in $(seq 50); do (exec 3<>"/dev/tcp/$address/$port") 2>/dev/null && break; sleep 0.1; done
fi
