#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono. Needs PostgreSQL
# where src/CtrPdr.ini points and an X display (xvfb-run gives one); xdotool closes message boxes.
set -eu
cd "$(dirname "$0")"
dotnet build CtrPdr.Tests.vbproj
# The first form the tests open needs the display: wait until it answers.
for i in $(seq 60); do xdotool getdisplaygeometry >/dev/null 2>&1 && break; sleep 0.5; done
cd bin/Debug/net48
mono xunit.console.exe CtrPdr.Tests.dll -parallel none -noappdomain "$@"
