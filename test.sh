#!/bin/bash
# Builds both programs and their tests, then runs all tests under Mono (Xvfb for the forms).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Programm.Tests/Programm.Tests.vbproj -c Release -nologo -v q
dotnet build tests/Miteza.Tests/Miteza.Tests.csproj -c Release -nologo -v q
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe
total=0; failed=0; rc=0
# One X server for all test runs (the forms need a display).
if [ -z "${DISPLAY:-}" ]; then
  n=90; while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
  Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 & xpid=$!
  trap 'kill $xpid 2>/dev/null' EXIT
  for i in $(seq 50); do [ -e /tmp/.X11-unix/X$n ] && break; sleep 0.2; done
  export DISPLAY=:$n
fi
run() {
  local out
  out=$(LANG=de_DE.UTF-8 mono "$runner" "$1" -noshadow 2>&1) || rc=1
  echo "$out"
  local line
  line=$(echo "$out" | grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" | tail -1)
  [ -n "$line" ] || { rc=1; return; }
  local t e f
  t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  e=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  total=$((total + t)); failed=$((failed + e + f))
}
run tests/Programm.Tests/bin/Release/net48/Programm.Tests.dll
run tests/Miteza.Tests/bin/Release/net48/Miteza.Tests.dll
echo "$((total - failed)) passed, $failed failed"
[ "$rc" = 0 ] && [ "$failed" = 0 ]
