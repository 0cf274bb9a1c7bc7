#!/usr/bin/env bash
# Builds the program and its stand-ins, then runs the tests (they need an X display: DISPLAY).
set -euo pipefail
cd "$(dirname "$0")"
make -s -C stubs/StreamReader
dotnet build tests/EasyBlindScan.Tests.vbproj -nologo -v q
cd tests/bin/Debug
MONO_IOMAP=all mono xunit.console.exe EasyBlindScan.Tests.dll -noappdomain -parallel none
