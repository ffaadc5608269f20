#!/usr/bin/env bash
# Starts the controller stand-in on comm port N (default 1) and the program with it.
#   bash stubs/start.sh [N] [control input counts]
# The stand-in is served by socat on a pseudo-terminal linked as COM<N> in the program's folder,
# which Mono's SerialPort opens for "COM<N>". Without a DISPLAY the program runs under xvfb-run.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-1}
input=${2:-1500}
dotnet build "$here/../src/Main.vbproj" -nologo -v q
dotnet build "$here/LgcStandIn.vbproj" -nologo -v q -o "$here/bin"
cd "$here/../src/bin/Debug/net48"
source "$here/mono-env.sh"
socat "pty,link=COM$port,raw,echo=0" EXEC:"mono $here/bin/LgcStandIn.exe $input" &
standin=$!
trap 'kill $standin 2>/dev/null' EXIT
if [ -n "${DISPLAY:-}" ]; then mono Main.exe; else xvfb-run -a mono Main.exe; fi
