#!/usr/bin/env bash
# Starts the SQL Server stand-in (tdsserver.py) on 127.0.0.1:PORT in the background and waits until
# it answers. A new database DBNAME gets the schema file first.
# Usage: sqlserver.sh DATADIR PORT DBNAME SCHEMA.sql
set -euo pipefail
dir=$1 port=$2 db=$3 schema=$4
mkdir -p "$dir"
if ! (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then
  nohup python3 "$(dirname "$0")/tdsserver.py" "$dir" "$port" "$db" "$schema" >"$dir/tdsserver.log" 2>&1 &
  for _ in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.1; done
fi
