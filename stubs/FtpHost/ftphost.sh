#!/usr/bin/env bash
# Stand-in for the DAC host: a real FTP server (Debian's python3-pyftpdlib) on 127.0.0.1 serving
# FTP_ROOT, laid out as /WelvaZo/<account>/{IN,OUT,DEVICES,DACOFF,COPY}, for one account.
# Usage: ftphost.sh ROOT ACCOUNT PASSWORD [PORT]   (starts in the background; waits until it answers)
set -euo pipefail
root=$1 account=$2 password=$3 port=${4:-21}
mkdir -p "$root/WelvaZo/$account"/{IN,OUT,DEVICES,DACOFF,COPY}
# The program spells some folders two ways (WelvaZo and WELVAZO, DEVICES and Devices), one folder
# each on the real host, whose names are case-blind.
[ -e "$root/WELVAZO" ] || ln -s WelvaZo "$root/WELVAZO"
[ -e "$root/WelvaZo/$account/Devices" ] || ln -s DEVICES "$root/WelvaZo/$account/Devices"
if ! (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
  nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p "$port" -d "$root" -u "$account" -P "$password" -w \
    >"$root/../ftphost.log" 2>&1 &
  for _ in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.1; done
fi
