#!/bin/bash
# Builds everything and runs every test, one test project after the other (they share the
# project's network namespace). Ends with the line "N passed, N failed".
root=$(cd "$(dirname "$0")" && pwd)
cd "$root"
log=$(mktemp)
status=0
dotnet test 001_TelmeRio/tests 2>&1 | tee -a "$log"
[ "${PIPESTATUS[0]}" -eq 0 ] || status=1
# The client's tests run as the client does: through its start, in the namespace, beside the
# stand-ins (built first: the namespace has no network for a restore), from a fresh install's
# settings and a run folder of their own.
dotnet build -v q -nologo 002_DorvoMex/tests >/dev/null || status=1
XDG_DATA_HOME=$(mktemp -d) DORVOMEX_RUN=$root/run/test-dorvomex bash 002_DorvoMex/start.sh dotnet test --no-build "$root/002_DorvoMex/tests" 2>&1 | tee -a "$log"
[ "${PIPESTATUS[0]}" -eq 0 ] || status=1
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | awk '{s += $2} END {print s + 0}')
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | awk '{s += $2} END {print s + 0}')
rm -f "$log"
[ "$status" -eq 0 ] || [ "$failed" -gt 0 ] || failed=1
echo "$passed passed, $failed failed"
exit $status
