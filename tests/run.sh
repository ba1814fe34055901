#!/usr/bin/env bash
# Builds everything, starts the stand-in servers and runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SyvaNix.sln -nologo -v q
SQL_DATA=$(mktemp -d)
export SQL_DATA
source stubs/baslat.sh
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1366x768x24" mono --debug tests/bin/Debug/net48/SyvaNix.Tests.exe "$@"
