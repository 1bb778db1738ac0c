#!/usr/bin/env bash
# Builds the solution, then runs the test projects under Mono on an X display of their own (xvfb-run), one after
# another; 020's own tests (SistemadeVentas.Tests) run one test class a process, since the program's classes keep
# state in shared (static) members. A run that fails is run once more: a WinForms test host under Mono at times
# hangs (stopped after 5 minutes) or crashes, which ends the whole run. Ends with "N passed, N failed" over the
# last run of each.
set -uo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build Enterprise.sln -m:1 || exit 1
passed=0; failed=0; status=0
run() {  # project [filter]
  local rc p f
  for try in 1 2; do
    xvfb-run -a dotnet test "$1" --no-build --blame-hang-timeout 5m --blame-hang-dump-type none ${2:+--filter "$2"} > /tmp/test-run.log 2>&1
    rc=$?
    cat /tmp/test-run.log
    [ $rc -eq 0 ] && break
    echo "== $1 ${2:-}: run $try failed (exit $rc)"
  done
  p=$(grep -oE 'Passed: +[0-9]+' /tmp/test-run.log | awk '{s+=$2} END {print s+0}')
  f=$(grep -oE 'Failed: +[0-9]+' /tmp/test-run.log | awk '{s+=$2} END {print s+0}')
  if [ $rc -ne 0 ]; then status=1; [ "$f" -eq 0 ] && f=1; fi
  passed=$((passed + p)); failed=$((failed + f))
}
for proj in tests/*/*.csproj tests/*/*.vbproj; do
  if [ "$(basename "$proj")" = "SistemadeVentas.Tests.vbproj" ]; then
    for clase in $(dotnet test "$proj" --no-build --list-tests 2>/dev/null | grep -E '^\s+SistemadeVentas\.Tests\.' |
                   sed -E 's/^\s+//; s/\(.*//' | awk -F. '{NF--; print}' OFS=. | sort -u); do
      run "$proj" "FullyQualifiedName~$clase."
    done
  else
    run "$proj"
  fi
done
echo "$passed passed, $failed failed"
exit $status
