#!/bin/bash
# Builds SkyAlert Remote and starts it under Mono (under Xvfb when there is no display), with the
# sensor stand-in answering on /dev/ttyUSB0 with stubs/reading.txt (as root, for /dev and to install
# what is missing).
set -e
cd "$(dirname "$0")"
hash mono xvfb-run xauth gcc python3 2>/dev/null || {
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth gcc python3
}
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
dotnet build src
python3 stubs/sensor.py /dev/ttyUSB0 stubs/reading.txt &
sensor=$!
trap 'kill $sensor' EXIT
export MONO_IOMAP=all LD_PRELOAD="$PWD/stubs/ptyshim.so"
if [ -n "$DISPLAY" ]; then
    mono src/bin/Debug/net48/RemoteSensorLogger.exe
else
    xvfb-run -a mono src/bin/Debug/net48/RemoteSensorLogger.exe
fi
