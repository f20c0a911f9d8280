#!/bin/bash
# Builds everything and runs every test, one test project after the other (they share the
# project's network namespace). Ends with the line "N passed, N failed".
root=$(cd "$(dirname "$0")" && pwd)
cd "$root"
log=$(mktemp)
status=0
for project in 001_TelmeRio/tests; do
  dotnet test "$project" 2>&1 | tee -a "$log"
  [ "${PIPESTATUS[0]}" -eq 0 ] || status=1
done
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | awk '{s += $2} END {print s + 0}')
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | awk '{s += $2} END {print s + 0}')
rm -f "$log"
[ "$status" -eq 0 ] || [ "$failed" -gt 0 ] || failed=1
echo "$passed passed, $failed failed"
exit $status
