#!/usr/bin/env bash
# The build-and-test command: builds the program and its tests, starts the device stand-ins of
# stubs/, and runs the tests under Mono and Xvfb. Ends with the line "N passed, N failed".
# Arguments go to the xunit console runner (e.g. -class RX113Flashwin7.Tests.StartTests).
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/RX113Flashwin7.Tests -v q -nologo -clp:ErrorsOnly || exit 1
export BENCH=$(mktemp)    # a copy, so that runs leave stubs/bench.txt as it is
cp stubs/bench.txt "$BENCH"
home=$(mktemp -d); mkdir "$home/Desktop"    # Mono's file dialogs keep their last folder in ~/.mono
bash stubs/devices.sh start || exit 1
trap 'bash stubs/devices.sh stop; rm -rf "$BENCH" "$home"' EXIT
source stubs/env.sh
cp ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* tests/RX113Flashwin7.Tests/bin/Debug/net48/
runner=tests/RX113Flashwin7.Tests/bin/Debug/net48/xunit.console.exe
out=$(mktemp)
xvfb=(xvfb-run -a -s "-screen 0 1600x1000x24")
[ -n "${DISPLAY:-}" ] && xvfb=()    # on a display of one's own, to look at the window meanwhile
unset LC_ALL    # the program runs under the Japanese culture (code page 932) it is made for
HOME="$home" LANG=ja_JP.UTF-8 "${xvfb[@]}" mono "$runner" tests/RX113Flashwin7.Tests/bin/Debug/net48/RX113Flashwin7.Tests.dll \
    -noappdomain -parallel none -verbose "$@" 2>&1 | tee "$out"
total=$(grep -oE 'Total: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+')
failed=$(( $(grep -oE 'Failed: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0) + $(grep -oE 'Errors: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0) ))
skipped=$(grep -oE 'Skipped: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0)
rm -f "$out"
[ -n "$total" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$(( total - failed - skipped )) passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
