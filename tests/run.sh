#!/usr/bin/env bash
# Builds the solution and the native shims, then runs both NUnit test projects under Mono
# (windows under Xvfb with a window manager). Prints one closing line "N passed, N failed"; exits non-zero on any failure.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build ChartvizerOffice.slnx -nologo -v q -clp:ErrorsOnly || exit 1
make -s -C stubs/native || exit 1
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/nunit.consolerunner/3.22.0/tools/nunit3-console.exe)
rm -rf out; mkdir -p out
export MONO_IOMAP=all XDG_CONFIG_HOME="$PWD/out/config" CVO_OUTBOX="$PWD/out/outbox" SEVLOCK_DATA="$PWD/out/sevlock.dat" LD_LIBRARY_PATH="$PWD/stubs/native/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
sh stubs/Servers/start.sh "$PWD/out/servers" || echo "server stand-ins not started here (ports in use?)"
trap 'kill $(cat out/servers/servers.pid) 2>/dev/null' EXIT
passed=0; failed=0; rc=0
for dll in tests/ChartvizerOffice.Tests/bin/Debug/ChartvizerOffice.Tests.dll \
           tests/SteemaTeeChartDrawing.Tests/bin/Debug/SteemaTeeChartDrawing.Tests.dll; do
  [ -f "$dll" ] || { echo "missing $dll"; rc=1; continue; }
  name=$(basename "$dll" .dll)
  timeout 1200 xvfb-run -a bash -c 'jwm -f tests/jwmrc >/dev/null 2>&1 & exec mono "$@"' run "$runner" "$dll" --inprocess --noheader --labels=Before --result="$PWD/out/$name.xml" --work="$PWD/out" || rc=1
  p=$(grep -o 'passed="[0-9]*"' "out/$name.xml" | head -1 | tr -dc 0-9)
  f=$(grep -o 'failed="[0-9]*"' "out/$name.xml" | head -1 | tr -dc 0-9)
  passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
done
[ "$passed" -gt 0 ] || rc=1
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$rc" -eq 0 ]
