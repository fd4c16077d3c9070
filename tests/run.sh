#!/usr/bin/env bash
# Builds NordeLio and its tests, then runs the tests under Mono and Xvfb.
# Installs what it needs first (Debian packages; NuGet restore happens in the build).
set -euo pipefail
cd "$(dirname "$0")/.."
bash tools/install.sh
dotnet build tests/NordeLio.Tests/NordeLio.Tests.vbproj -nologo -v:q
dotnet build stubs/Servidor/Servidor.vbproj -nologo -v:q
# The server stand-in, on the address My.Settings.Servidor names, with a fresh data folder.
PUERTO=8750
DATOS=$(mktemp -d)
mono stubs/Servidor/bin/Debug/Servidor.exe "$PUERTO" "$DATOS" > "$DATOS.log" 2>&1 &
SERVIDOR=$!
trap 'kill $SERVIDOR 2>/dev/null || true' EXIT
for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/$PUERTO) 2>/dev/null && break; sleep 0.2; done
RUNNER=$(dotnet msbuild tests/NordeLio.Tests/NordeLio.Tests.vbproj -t:RunnerPath -nologo | tail -1 | xargs)
cd tests/NordeLio.Tests/bin/Debug
# A home of the run's own, with a Desktop: Mono's file dialogs start from the folder its settings
# remember (or the Desktop), and ask with a message box when that folder is gone.
export HOME="$DATOS.home"
mkdir -p "$HOME/Desktop"
LOG="$DATOS.tests.log"
: > "$LOG"
set +e
MONO_IOMAP=all setsid xvfb-run -a mono "$RUNNER" NordeLio.Tests.dll -parallel none > "$LOG" 2>&1 &
PRUEBAS=$!
tail -n +1 -f --pid=$PRUEBAS "$LOG" &
# Mono can hang as the runner unloads the tests' app domain after the last test: its timer thread,
# aborted in the middle of a sort, raises an unhandled exception whose exit waits on that unload.
# Once the runner has said Finished, it gets a minute to exit; then it is stopped, and the [FAIL]
# lines it printed give the result.
while kill -0 $PRUEBAS 2>/dev/null && ! grep -q "Finished: *NordeLio.Tests" "$LOG"; do sleep 1; done
for i in $(seq 60); do kill -0 $PRUEBAS 2>/dev/null || break; sleep 1; done
if kill -0 $PRUEBAS 2>/dev/null; then
  kill -- -$PRUEBAS 2>/dev/null
  wait $PRUEBAS
  sleep 1
  fallos=$(grep -c "\[FAIL\]" "$LOG")
  echo "The runner hung unloading the tests after they finished, and was stopped: $fallos failed"
  [ "$fallos" -eq 0 ]
  exit
fi
wait $PRUEBAS
rc=$?
sleep 1
set -e
awk '/Total:/ { gsub(",", ""); for (i = 1; i <= NF; i++) { if ($i == "Total:") t = $(i+1); if ($i == "Failed:") f = $(i+1); if ($i == "Errors:") e = $(i+1) } print t - f - e " passed, " f + e " failed" }' "$LOG"
exit $rc
