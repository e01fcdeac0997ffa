#!/usr/bin/env bash
# Builds the program and its tests, starts MariaDB and the SQL Server stand-in, and runs the
# tests under Mono and Xvfb. Exits non-zero when a test fails.
set -eo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/ZalvoVan.Tests.vbproj -nologo -v q
bash stubs/services.sh
export MONO_IOMAP=all
NUNIT="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
LOG=$(mktemp)
set +e
xvfb-run -a -s "-screen 0 1600x900x24" mono "$NUNIT" tests/bin/Debug/net48/ZalvoVan.Tests.exe --inprocess --workers=0 --noresult "$@" | tee "$LOG"
rc=${PIPESTATUS[0]}
sed -n 's/.*Test Count: [0-9]*, Passed: \([0-9]*\), Failed: \([0-9]*\).*/\1 passed, \2 failed/p' "$LOG"
exit $rc
