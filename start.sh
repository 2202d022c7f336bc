#!/usr/bin/env bash
# Starts the program with the board stand-in attached: socat makes a pty pair whose program side
# is /dev/ttyUSB0, the stand-in (stubs/Board) answers on the other side. Options are passed on to
# the stand-in (--model, --switches, --calls, --bucket). socat and the stand-in stop with the program.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q src/VariableSpeedSetup.vbproj >/dev/null
dotnet build -nologo -v q stubs/Board/Board.vbproj >/dev/null
board_side=/tmp/scb-board
socat pty,raw,echo=0,link=/dev/ttyUSB0 pty,raw,echo=0,link=$board_side &
pids=$!
trap 'kill $pids 2>/dev/null || true' EXIT
for _ in $(seq 50); do [ -e $board_side ] && [ -e /dev/ttyUSB0 ] && break; sleep 0.1; done
mono stubs/Board/bin/Debug/net48/Board.exe --port $board_side "$@" &
pids="$pids $!"
run=(env MONO_IOMAP=all mono src/bin/Debug/net48/VariableSpeedSetup.exe)
if [ -n "${DISPLAY:-}" ]; then "${run[@]}"; else xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}"; fi
