#!/usr/bin/env bash
# Stand-in for the weather station (a device): makes a pseudo-terminal pair with socat and writes the
# frames of a frames file into one end, one frame every few seconds, over and over. The console reads
# the other end: start it with WEATHERMACHINE_COM1=/tmp/weathermachine-com1.
# Usage: station.sh [frames file] [seconds between frames]
# A frames file holds one frame a line, its bytes in hex; each frame goes out after two FF bytes.
set -eu
frames=${1:-$(dirname "$0")/station.frames}
pause=${2:-2}
station=/tmp/weathermachine-station
socat pty,raw,echo=0,link="$station" pty,raw,echo=0,link="${WEATHERMACHINE_COM1:-/tmp/weathermachine-com1}" &
trap 'kill $! 2>/dev/null' EXIT
until [ -e "$station" ]; do sleep 0.1; done
exec 3>"$station"
while true; do
  while read -r frame; do
    case $frame in '' | '#'*) continue ;; esac
    printf "$(printf '\\x%s' FF FF $frame)" >&3
    sleep "$pause"
  done < "$frames"
done
