#!/usr/bin/env bash
# Stand-in scale, part one: not part of the program. A scale is a device; this makes a
# pseudo-terminal (socat) at the path given as the scale's port and sends on it, twice a second,
# the weight written into the file PORT.txt beside it, as a scale does: "   12.50 kg" and CR LF.
# Usage: stubs/scale/scale.sh PORT   (then: echo 12.5 > PORT.txt; to stop it: pkill -f PORT)
# The program must run with LD_PRELOAD=stubs/scale/ptyioctl.so, which this script builds.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
if [ "${1:-}" = "--hold" ]; then
  while :; do sleep 60; done
fi
if [ "${1:-}" = "--send" ]; then
  while :; do
    printf '%8s kg\r\n' "$(cat "$2" 2>/dev/null || echo 0)"
    sleep 0.5
  done
fi
port=$1
[ -f "$here/ptyioctl.so" ] || gcc -shared -fPIC -O2 -o "$here/ptyioctl.so" "$here/ptyioctl.c" -ldl
[ -f "$port.txt" ] || echo 0 > "$port.txt"
socat pty,raw,echo=0,link="$port" EXEC:"$here/scale.sh --send $port.txt" &
while [ ! -e "$port" ]; do sleep 0.1; done
# Holding the port open keeps the pseudo-terminal up while the program closes and opens it again.
exec "$here/scale.sh" --hold "$port" <> "$port"
