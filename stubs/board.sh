#!/bin/bash
# Stand-in for the C.H.I.P. board: its serial console is a pseudo-terminal made by socat and
# linked as /dev/ttyACM0. The far end echoes every byte back, as the board's console echoes what
# is typed, and appends it to $BOARD_LOG; nothing it receives is executed.
# Use: bash stubs/board.sh COMMAND...  runs COMMAND with the board attached and the modem-line
# preload (modemlines.c) in LD_PRELOAD, then takes the board away.
here=$(cd "$(dirname "$0")" && pwd)
export BOARD_LOG=${BOARD_LOG:-/tmp/chip-board.log}
: > "$BOARD_LOG"
gcc -shared -fPIC -O2 -o /tmp/modemlines.so "$here/modemlines.c" -ldl || exit 1
socat PTY,link=/dev/ttyACM0,raw,echo=0 SYSTEM:"tee -a '$BOARD_LOG'" &
board=$!
trap 'kill $board 2>/dev/null' EXIT
for i in $(seq 50); do [ -e /dev/ttyACM0 ] && break; sleep 0.1; done
LD_PRELOAD=/tmp/modemlines.so "$@"
