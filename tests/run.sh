#!/usr/bin/env bash
# Builds everything and runs all the tests under Mono, on a fresh database of the SQL Server
# stand-in; prints "N passed, N failed" and exits non-zero when a test fails.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build DaldeTo.slnx -nologo -v q || exit 1
export MONO_IOMAP=all
port=51433
db=$(mktemp -d)/tests.db
dotnet stubs/SqlServerStandIn/bin/Debug/net10.0/SqlServerStandIn.dll "$port" "$db" >"$db.log" 2>&1 &
server=$!
trap 'kill $server 2>/dev/null' EXIT
for _ in $(seq 100); do (echo >/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
out=$(mktemp)
status=0
for dll in tests/Ex.Tests/bin/Debug/net48/Ex.Tests.dll tests/DaldeTo.Tests/bin/Debug/net48/DaldeTo.Tests.dll tests/App.Tests/bin/Debug/net48/App.Tests.dll; do
  timeout 900 xvfb-run -a mono "$runner" "$dll" -parallel none -noshadow 2>&1 | tee -a "$out"
  [[ ${PIPESTATUS[0]} == 0 ]] || status=1
done
read -r total failed < <(grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' "$out" |
  awk -F'[:,] *' '{ t += $2; f += $4 + $6; s += $8 } END { print t - s, f }')
echo "$((total - failed)) passed, $failed failed"
[[ $failed == 0 && $status == 0 ]]
