#!/bin/bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono on a virtual display.
set -e
cd "$(dirname "$0")"
export PATH="$PWD/stubs/calc:$PATH"
dotnet build tests/RalbeRio.Tests/RalbeRio.Tests.vbproj -nologo -v q
cd tests/RalbeRio.Tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a mono runner/xunit.console.exe RalbeRio.Tests.dll -noshadow -parallel none
