#!/bin/bash
# Installs what is missing, builds, and runs the tests under Mono and Xvfb (as root).
set -e
cd "$(dirname "$0")/.."
apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth gcc python3
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
xvfb-run -a env MONO_IOMAP=all LD_PRELOAD="$PWD/stubs/ptyshim.so" dotnet test tests
