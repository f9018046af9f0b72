#!/usr/bin/env bash
# Starts the program DaldeTo under Mono: builds, starts the SQL Server stand-in on the port of the
# program's ServerString setting when none listens there (database file data/DaldeTo.db), then
# runs DaldeTo.exe from App's output folder, which holds App.dll beside it.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build DaldeTo.slnx -nologo -v q
port=51433
if ! (echo >/dev/tcp/127.0.0.1/$port) 2>/dev/null; then
  mkdir -p data
  dotnet stubs/SqlServerStandIn/bin/Debug/net10.0/SqlServerStandIn.dll "$port" data/DaldeTo.db >data/standin.log 2>&1 &
  server=$!
  trap 'kill $server 2>/dev/null' EXIT
  for _ in $(seq 100); do (echo >/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
fi
cd DaldeTo/src/bin/Debug/net48
MONO_IOMAP=all mono DaldeTo.exe
