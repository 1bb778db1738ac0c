#!/usr/bin/env bash
# Builds the solution, then runs each test project under Mono on an X display of its own (xvfb-run). A project
# whose run fails is run once more: a WinForms test host under Mono at times hangs (stopped after 5 minutes) or
# crashes, which ends the whole run of its project. Ends with "N passed, N failed" over the last run of each.
set -uo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build Enterprise.sln -m:1 || exit 1
passed=0; failed=0; status=0
for proj in tests/*/*.csproj tests/*/*.vbproj; do
  for try in 1 2; do
    xvfb-run -a dotnet test "$proj" --no-build --blame-hang-timeout 5m --blame-hang-dump-type none > /tmp/test-project.log 2>&1
    rc=$?
    cat /tmp/test-project.log
    [ $rc -eq 0 ] && break
    echo "== $proj: run $try failed (exit $rc)"
  done
  p=$(grep -oE 'Passed: +[0-9]+' /tmp/test-project.log | awk '{s+=$2} END {print s+0}')
  f=$(grep -oE 'Failed: +[0-9]+' /tmp/test-project.log | awk '{s+=$2} END {print s+0}')
  if [ $rc -ne 0 ]; then status=1; [ "$f" -eq 0 ] && f=1; fi
  passed=$((passed + p)); failed=$((failed + f))
done
echo "$passed passed, $failed failed"
exit $status
