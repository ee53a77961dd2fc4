#!/usr/bin/env bash
# The start: the server stand-ins, then ExcelHost (the host stand-in) with the add-in under Mono.
# Builds nothing: run `dotnet build ChartvizerOffice.slnx && make -C stubs/native` first.
# Usage: run.sh [book.csv] [--script actions.txt] [--word]
# CVO_SERVERS: the servers' data folder (default ~/.cache/chartvizer-servers); CVO_ONLINE_VERSION: what
# the update server announces (start.sh writes it to version.txt; default 1.0.0.0, the add-in's own version).
set -uo pipefail
ROOT=$(cd "$(dirname "$0")/../.." && pwd)
BIN=$ROOT/stubs/ExcelHost/bin/Debug
[ -f "$BIN/ExcelHost.exe" ] || { echo "run.sh: $BIN/ExcelHost.exe missing: dotnet build ChartvizerOffice.slnx" >&2; exit 1; }
export MONO_IOMAP=all LD_LIBRARY_PATH="$ROOT/stubs/native/bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
S=${CVO_SERVERS:-$HOME/.cache/chartvizer-servers}
# start.sh also puts its certificate into Mono's trusted roots under ${XDG_CONFIG_HOME:-~/.config}, the same
# folder Mono's certificate store reads for this user with this environment.
if [ -f "$S/servers.pid" ] && kill -0 "$(cat "$S/servers.pid")" 2>/dev/null; then :; else
  sh "$ROOT/stubs/Servers/start.sh" "$S" || exit 1
  trap 'kill "$(cat "$S/servers.pid")" 2>/dev/null' EXIT
fi
mono "$BIN/ExcelHost.exe" "$@"
