#!/bin/bash
# The start command: starts the device stand-ins (devices.sh), sets their environment (env.sh),
# builds the program if needed and runs it under Mono from its own folder (where it reads
# dj-x_updater.ini), under xvfb-run when there is no display. The stand-ins stop when it exits.
set -e
STUBS="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
ROOT="$(dirname "$STUBS")"
EXE="$ROOT/src/bin/Debug/net48/RX113Flashwin7.exe"
"$STUBS/devices.sh" start
trap '"$STUBS/devices.sh" stop' EXIT
. "$STUBS/env.sh"
if [ ! -e "$EXE" ] || [ -n "$(find "$ROOT/src" -newer "$EXE" -type f -not -path '*/bin/*' -not -path '*/obj/*' | head -1)" ]; then
  LD_PRELOAD= dotnet build "$ROOT/src/RX113Flashwin7.vbproj" -nologo -v q
fi
cd "$(dirname "$EXE")"
unset LC_ALL; export LANG=ja_JP.UTF-8    # the Japanese culture (code page 932) the program is made for
if [ -z "$DISPLAY" ]; then
  xvfb-run -a -s "-screen 0 1600x1000x24" mono RX113Flashwin7.exe "$@"
else
  mono RX113Flashwin7.exe "$@"
fi
