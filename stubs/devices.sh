#!/bin/bash
# Starts and stops the device stand-ins: builds the native stand-ins (stubs/native/*.c, each into
# lib<name>.so) and the device program (stubs/devices) when missing or stale, makes one socat pty
# pair per serial port (the program's end /dev/NAME, the device's end $TTYMODEM_DIR/NAME) and runs
# the device program on the device ends. Ports, in order radio, BT, DUT, JIG: $DEVICE_PORTS
# (default ttyUSB0 ttyUSB1 ttyUSB2 ttyUSB3). Usage: devices.sh start|stop. Both can be repeated.
set -e
STUBS="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
PORTS=(${DEVICE_PORTS:-ttyUSB0 ttyUSB1 ttyUSB2 ttyUSB3})
EXE="$STUBS/devices/bin/Debug/net48/Devices.exe"

build() {
  local c so
  for c in "$STUBS"/native/*.c; do
    [ -e "$c" ] || continue
    so="$STUBS/native/lib$(basename "$c" .c).so"
    if [ ! -e "$so" ] || [ "$c" -nt "$so" ] || [ -n "$(find "$STUBS/native" -maxdepth 1 -name '*.h' -newer "$so")" ]; then
      LD_PRELOAD= gcc -shared -fPIC -O2 -o "$so" "$c" -ldl -lm
    fi
  done
  if [ ! -e "$EXE" ] || [ -n "$(find "$STUBS/devices" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$EXE")" ]; then
    LD_PRELOAD= dotnet build "$STUBS/devices/Devices.vbproj" -nologo -v q >&2
  fi
}

running() {
  local p
  [ -s "$TTYMODEM_DIR/pids" ] || return 1
  for p in $(cat "$TTYMODEM_DIR/pids"); do kill -0 "$p" 2>/dev/null || return 1; done
  for p in "${PORTS[@]}"; do [ -e "/dev/$p" ] && [ -e "$TTYMODEM_DIR/$p" ] || return 1; done
}

stop() {
  local p
  if [ -s "$TTYMODEM_DIR/pids" ]; then
    for p in $(cat "$TTYMODEM_DIR/pids"); do kill "$p" 2>/dev/null || true; done
    for p in $(cat "$TTYMODEM_DIR/pids"); do
      for _ in $(seq 50); do kill -0 "$p" 2>/dev/null || break; sleep 0.1; done
    done
    rm -f "$TTYMODEM_DIR/pids"
  fi
  for p in "${PORTS[@]}"; do
    [ -L "/dev/$p" ] && rm -f "/dev/$p"
    rm -f "$TTYMODEM_DIR/$p" "$TTYMODEM_DIR/$p.host" "$TTYMODEM_DIR/$p.dev"
  done
  return 0
}

start() {
  local p pids=() ok
  build
  . "$STUBS/env.sh"
  running && return 0
  stop
  mkdir -p "$TTYMODEM_DIR"
  for p in "${PORTS[@]}"; do
    LD_PRELOAD= nohup socat PTY,link="/dev/$p",raw,echo=0 PTY,link="$TTYMODEM_DIR/$p",raw,echo=0 >/dev/null 2>&1 &
    pids+=($!)
  done
  echo "${pids[@]}" > "$TTYMODEM_DIR/pids"
  for _ in $(seq 100); do
    ok=1
    for p in "${PORTS[@]}"; do [ -e "/dev/$p" ] && [ -e "$TTYMODEM_DIR/$p" ] || ok=; done
    [ -n "$ok" ] && break
    sleep 0.1
  done
  [ -n "$ok" ] || { echo "devices.sh: pty links not made" >&2; stop; return 1; }
  nohup mono "$EXE" $(for p in "${PORTS[@]}"; do echo "$TTYMODEM_DIR/$p"; done) > "$TTYMODEM_DIR/devices.log" 2>&1 &
  pids+=($!)
  echo "${pids[@]}" > "$TTYMODEM_DIR/pids"
  for _ in $(seq 300); do
    grep -q "devices ready" "$TTYMODEM_DIR/devices.log" 2>/dev/null && return 0
    kill -0 "${pids[-1]}" 2>/dev/null || break
    sleep 0.1
  done
  echo "devices.sh: device program did not start:" >&2
  cat "$TTYMODEM_DIR/devices.log" >&2
  stop
  return 1
}

TTYMODEM_DIR="${TTYMODEM_DIR:-/tmp/ttymodem}"
case "$1" in
  start) start ;;
  stop) stop ;;
  *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
