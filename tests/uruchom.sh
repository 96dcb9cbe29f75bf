#!/bin/bash
# Builds the program and its tests, lays the stand-in database anew, and runs the tests under Xvfb (own HOME: own registry).
set -e
cd "$(dirname "$0")/.."
bash stubs/baza/przygotuj.sh
dotnet build tests -v q -nologo
RUNNER="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME=$(mktemp -d) LANG=pl_PL.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1400x900x24" \
  mono "$RUNNER" tests/bin/Debug/net48/JKOPTProdukcja.Tests.dll -parallel none
