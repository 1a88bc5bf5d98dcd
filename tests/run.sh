#!/usr/bin/env bash
# The test command: starts the SQL Server stand-in, loads the tests' data into sqt_test, builds
# and runs the tests under Mono in a virtual X display with a window manager, which SendKeys needs.
set -e
cd "$(dirname "$0")/.."
bash stubs/startdb.sh sqt_test
psql -h 127.0.0.1 -p 54329 -U postgres -q -d sqt_test -f tests/data.sql
dotnet build tests -c Release -nologo -v q
cd tests/bin/Release/net48
MONO_IOMAP=all xvfb-run -a sh -c 'openbox > /dev/null 2>&1 & sleep 1; mono Tests.exe'
