#!/usr/bin/env bash
# Builds every part that is in the build and runs every test project under Mono; ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build IxneVik.sln -v q -clp:ErrorsOnly -nologo || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48 2>/dev/null)/xunit.console.exe
passed=0; failed=0
# Mono's SerialPort sets modem lines that a pseudo-terminal refuses: the card-reader stand-in's shim answers them.
shim=$PWD/stubs/EmvReader/bin/Debug/libptymodem.so
# The programs are Japanese: they run in the ja_JP.UTF-8 locale (.ci/run makes it where it is missing).
export LC_ALL=ja_JP.UTF-8
# The 012 tests share the program's globals and forms: each of their classes runs in a process of its own.
runs=()
for dll in tests/*/bin/Debug/*.Tests.dll; do
  [ -f "$dll" ] || continue
  if [ "$(basename "$dll")" = IxneVik.Tests.dll ]; then
    for c in $(sed -n 's/^Public Class \([A-Za-z0-9_]*Tests\).*/\1/p' tests/IxneVik.Tests/*.vb); do runs+=("$dll|-class IxneVik.Tests.$c"); done
  else
    runs+=("$dll|")
  fi
done
for run in "${runs[@]}"; do
  dll=${run%%|*}; args=${run#*|}
  out=$( (cd "$(dirname "$dll")" && LD_PRELOAD=$shim timeout 1200 mono "$runner" "$(basename "$dll")" -noshadow -parallel none $args) 2>&1 ); rc=$?
  echo "$out" | grep -E '\[FAIL\]|watchdog' | head -40
  echo "$out" | grep -vE '^\s*$' | tail -40
  line=$(echo "$out" | grep -E 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' | tail -1)
  if [ -z "$line" ]; then failed=$((failed+1)); echo "no result from $dll (exit $rc)"; continue; fi
  t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/'); e=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/'); s=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  passed=$((passed+t-f-s)); failed=$((failed+f+e))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
