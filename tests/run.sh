#!/usr/bin/env bash
# Builds Analog1, its tests and the radio stand-in, then runs the tests under Mono. Needs a DISPLAY
# (Xvfb) and, for the print test, a printer (README).
set -eo pipefail
cd "$(dirname "$0")"
bash ../stubs/radio.sh --build
dotnet build -c Release -v q -nologo
cd bin/Release/net48
LD_PRELOAD=$(realpath ../../../../stubs/bin/modemlines.so) MONO_IOMAP=all timeout 1200 \
  mono xunit.console.exe Analog1.Tests.dll -noappdomain -parallel none | tee xunit.log
awk '/Total:/ { gsub(",", ""); print $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed" }' xunit.log
