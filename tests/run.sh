#!/usr/bin/env bash
# Builds everything, starts the database with the SQL Server stand-in, and runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build Detail.sln -nologo -v q
bash stubs/start-database.sh
xvfb-run -a -s "-screen 0 1280x1024x24" mono tests/bin/Debug/net48/Tests.exe "$@"
