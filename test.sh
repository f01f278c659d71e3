#!/usr/bin/env bash
# Builds the program and its tests, starts the program (start.sh) on a port of its own, runs the
# tests against it with xunit's console runner under mono, stops it, and prints "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
port=${TEST_PORT:-8090}
export NORTHWIND_URL=http://127.0.0.1:$port/
dotnet build tests -nologo -v q
bash start.sh "$port" > .run-test.log 2>&1 &
trap 'bash start.sh stop 2>/dev/null || true; wait' EXIT
for i in $(seq 120); do
    curl -sf -o /dev/null "${NORTHWIND_URL}DisplayOrders.aspx" && break
    sleep 1
done
curl -sf -o /dev/null "${NORTHWIND_URL}DisplayOrders.aspx" || { cat .run-test.log; exit 1; }
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
status=0
mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/NorthwindTests.dll | tee .run-test.out || status=$?
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' .run-test.out |
    awk -F'[:,] *' '{ print $2 - $6 - $8 - $4 " passed, " $6 + $4 " failed" }'
exit $status
