#!/usr/bin/env bash
# Builds the program, starts the stand-in servers and runs the program (under Xvfb when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build SyvaNix.sln -nologo -v q
source stubs/baslat.sh
sql_baslat
okc_baslat
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono src/bin/Debug/net48/SyvaNix.exe; else xvfb-run -a -s "-screen 0 1366x768x24" mono src/bin/Debug/net48/SyvaNix.exe; fi
