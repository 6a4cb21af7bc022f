#!/usr/bin/env bash
# Stand-in scale, part one: not part of the program. A scale is a device; this makes a
# pseudo-terminal (socat) at the path given as the scale's port and sends on it, twice a second,
# the weight written into the file PORT.txt beside it, as a scale does: "   12.50 kg" and CR LF.
# Usage: stubs/scale/scale.sh PORT   (then: echo 12.5 > PORT.txt)
# The program must run with LD_PRELOAD=stubs/scale/ptyioctl.so, which this script builds.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
if [ "${1:-}" = "--send" ]; then
  while :; do
    printf '%8s kg\r\n' "$(cat "$2" 2>/dev/null || echo 0)"
    sleep 0.5
  done
fi
port=$1
[ -f "$here/ptyioctl.so" ] || gcc -shared -fPIC -O2 -o "$here/ptyioctl.so" "$here/ptyioctl.c" -ldl
[ -f "$port.txt" ] || echo 0 > "$port.txt"
exec socat pty,raw,echo=0,link="$port" EXEC:"$here/scale.sh --send $port.txt"
