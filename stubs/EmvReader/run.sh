#!/bin/sh
# Starts the stand-in for the EMV card reader (device): socat makes a pseudo-terminal pair, the
# stand-in answers on ${DEV_PORT:-/tmp/ttyEMV0}, and the program under test opens
# ${APP_PORT:-/tmp/ttyEMV1} as its reader port, started with
#   LD_PRELOAD=<this folder>/bin/Debug/libptymodem.so
# (Mono's SerialPort cannot open a pseudo-terminal without it). Options go to EmvReader.exe.
HERE=$(cd "$(dirname "$0")" && pwd)
APP_PORT=${APP_PORT:-/tmp/ttyEMV1}
DEV_PORT=${DEV_PORT:-/tmp/ttyEMV0}
command -v socat >/dev/null || apt-get install -y socat
socat -d -d pty,raw,echo=0,link="$DEV_PORT" pty,raw,echo=0,link="$APP_PORT" &
SOCAT=$!
trap 'kill $SOCAT' EXIT INT TERM
while [ ! -e "$DEV_PORT" ] || [ ! -e "$APP_PORT" ]; do sleep 0.1; done
mono "$HERE/bin/Debug/EmvReader.exe" --port "$DEV_PORT" "$@"
