#!/usr/bin/env bash
# Starts the radio stand-in (RadioStandIn.vb) behind a socat pty pair: COM3 in DIR, the folder
# Analog1 is started from, is the cable's end; RADIO beside it is the radio's. With no FILE only
# the cable is there, and nothing answers. Analog1 must run with the modem-line shim preloaded:
#   LD_PRELOAD=<this folder>/bin/modemlines.so
# Usage: radio.sh --build | radio.sh DIR [FILE.dat [PASSWORD]]   (PASSWORD: six hex bytes)
set -e
here=$(cd "$(dirname "$0")" && pwd)
if [ ! -f "$here/bin/modemlines.so" ] || [ ! -f "$here/bin/RadioStandIn.exe" ]; then
  mkdir -p "$here/bin"
  cc -shared -fPIC -o "$here/bin/modemlines.so" "$here/modemlines.c" -ldl
  dotnet build "$here/RadioStandIn.vbproj" -o "$here/bin" -v q -nologo >/dev/null
fi
[ "$1" = --build ] && exit 0
cd "$1"
file=${2:+$(realpath "$2")}
socat pty,raw,echo=0,link=COM3 pty,raw,echo=0,link=RADIO & cable=$!
trap 'kill $cable $radio 2>/dev/null' EXIT INT TERM
while [ ! -e RADIO ]; do sleep 0.1; done
[ -z "$file" ] || { mono "$here/bin/RadioStandIn.exe" RADIO "$file" ${3:+"$3"} & radio=$!; }
wait $cable
