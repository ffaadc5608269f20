#!/usr/bin/env bash
# Builds the program, the controller stand-in and the tests, then runs the tests under Mono and
# Xvfb, one at a time.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/Main.Tests.vbproj" -nologo -v q
source "$here/../stubs/mono-env.sh"
cd "$here/bin/Debug/net48"
xvfb-run -a -s "-screen 0 1280x1024x24" mono runner/xunit.console.exe Main.Tests.dll -parallel none -noshadow "$@"
