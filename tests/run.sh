#!/usr/bin/env bash
# Builds everything, starts the stand-in servers and runs the tests under Xvfb: first the tests
# named "CihazYok" (the ÖKC device stand-in not yet started), then all the others.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SyvaNix.sln -nologo -v q
SQL_DATA=$(mktemp -d)
export SQL_DATA MONO_IOMAP=all
source stubs/baslat.sh
testler() { xvfb-run -a -s "-screen 0 1366x768x24" mono --debug tests/bin/Debug/net48/SyvaNix.Tests.exe "$@"; }
sql_baslat
testler CihazYok
okc_baslat
testler -CihazYok
