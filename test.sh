#!/usr/bin/env bash
# Builds everything and runs every test under Mono; the last line is "N passed, N failed".
set -o pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all ODBCSYSINI=$PWD/app/odbc LANG=${LANG:-C.UTF-8}
bash build.sh || exit 1
# the SQL Server stand-in that the command-line flyer mode logs to
python3 stubs/sqlserver/sqlserver.py > /dev/null 2>&1 &
sqlserver=$!
trap 'kill $sqlserver 2>/dev/null' EXIT
sleep 1
out=$(mktemp)
runner="$(dotnet nuget locals global-packages -l | sed "s/^global-packages: //")/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# into a file, not a pipe: a program that a failed test leaves open would hold a pipe open
timeout 2400 mono "$runner" apptest/bin/JpcoTests.dll -parallel none -noshadow > "$out" 2>&1
rc=$?
cat "$out"
total=$(grep -oP 'Total: \K[0-9]+' "$out" | tail -1)
failed=$(grep -oP 'Failed: \K[0-9]+' "$out" | tail -1)
errors=$(grep -oP 'Errors: \K[0-9]+' "$out" | tail -1)
failed=$(( ${failed:-0} + ${errors:-0} ))
[ -z "$total" ] && { echo "0 passed, 1 failed"; exit 1; }
echo "$(( total - failed )) passed, $failed failed"
[ "$rc" -eq 0 ] && [ "$failed" -eq 0 ]
