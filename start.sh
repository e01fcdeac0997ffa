#!/usr/bin/env bash
# Starts ZalvoVan with what it needs from stubs/: MariaDB and the SQL Server stand-in, the
# Access stand-in file (created from src/Schema/settings.sql where it is missing), then the
# program under Mono (under Xvfb where there is no display).
set -e
cd "$(dirname "$0")"
dotnet build src/ZalvoVan.vbproj -nologo -v q
bash stubs/services.sh
BIN=src/bin/Debug/net48
[ -f "$BIN/ZalvoVan.mdb" ] || sqlite3 "$BIN/ZalvoVan.mdb" < src/Schema/settings.sql
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono "$BIN/ZalvoVan.exe"; else exec xvfb-run -a -s "-screen 0 1600x900x24" mono "$BIN/ZalvoVan.exe"; fi
