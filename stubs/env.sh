# Stand-in environment, to be sourced (bash): the ttymodem LD_PRELOAD library (modem lines of the
# socat ptys), the native stand-ins on LD_LIBRARY_PATH, the bench file and the state folder of the
# serial stand-ins, and the sound card stand-in (alsa.conf). Sourcing it again changes nothing.
# Build the libraries first: devices.sh start.
STUBS_DIR="$(cd "$(dirname "${BASH_SOURCE[0]:-$0}")" && pwd)"
export STUBS_DIR
export TTYMODEM_DIR="${TTYMODEM_DIR:-/tmp/ttymodem}"
case ":${LD_PRELOAD:-}:" in
  *":$STUBS_DIR/native/libttymodem.so:"*) ;;
  *) export LD_PRELOAD="$STUBS_DIR/native/libttymodem.so${LD_PRELOAD:+:$LD_PRELOAD}" ;;
esac
case ":${LD_LIBRARY_PATH:-}:" in
  *":$STUBS_DIR/native:"*) ;;
  *) export LD_LIBRARY_PATH="$STUBS_DIR/native${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" ;;
esac
export MONO_IOMAP=all
export BENCH="${BENCH:-$STUBS_DIR/bench.txt}"
export ALSA_CONFIG_PATH="$STUBS_DIR/alsa.conf"
