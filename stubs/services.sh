#!/usr/bin/env bash
# Starts what ZalvoVan and its tests need; safe to run again (what runs already is left alone).
#   1. A private MariaDB (Debian's mariadb-server) on 127.0.0.1:$ZALVOVAN_MARIADB_PORT (33306),
#      data in $ZALVOVAN_MARIADB_DIR (/tmp/zalvovan-mariadb), with the login sa / Zalvo.2024 and the
#      databases master, ZALVOVAN (src/Schema/obredex.sql), FIRMA1 and FIRMA2 (stubs/SqlServer/erp.sql).
#   2. The SQL Server stand-in (stubs/SqlServer, SQL Server can't be had here) on
#      127.0.0.1:$ZALVOVAN_SQL_PORT (14330), started as
#        dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --port 14330 --mariadb-port 33306
#      Its log is $ZALVOVAN_MARIADB_DIR/sqlserver.log; ZALVOVAN_SQL_TRACE=1 logs every statement.
#      One that this script started is restarted when the stand-in has been rebuilt since.
# The program connects with "Data Source=127.0.0.1,14330;Initial Catalog=master;User ID=sa;Password=Zalvo.2024;".
# Sample data for tries and tests: mariadb --protocol=tcp -h127.0.0.1 -P33306 -usa -pZalvo.2024 < tests/data/sample.sql
set -euo pipefail

ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
SQL_PORT="${ZALVOVAN_SQL_PORT:-14330}"
DB_PORT="${ZALVOVAN_MARIADB_PORT:-33306}"
DIR="${ZALVOVAN_MARIADB_DIR:-/tmp/zalvovan-mariadb}"
SOCK="$DIR/mariadb.sock"
LOGIN=sa
PASSWORD='Zalvo.2024'

port_open() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

wait_for() {   # wait_for WHAT SECONDS COMMAND...
    local what="$1" secs="$2"; shift 2
    for _ in $(seq 1 $((secs * 5))); do "$@" && return 0; sleep 0.2; done
    echo "services: $what did not come up" >&2; return 1
}

# ---- MariaDB ----
mkdir -p "$DIR"
if ! port_open "$DB_PORT"; then
    if [ ! -d "$DIR/data/mysql" ]; then
        mariadb-install-db --no-defaults --user=root --datadir="$DIR/data" --auth-root-authentication-method=socket \
            --skip-test-db --lower-case-table-names=1 >"$DIR/install.log" 2>&1 \
            || { cat "$DIR/install.log" >&2; exit 1; }
    fi
    setsid nohup /usr/sbin/mariadbd --no-defaults --user=root --datadir="$DIR/data" --socket="$SOCK" \
        --pid-file="$DIR/mariadb.pid" --bind-address=127.0.0.1 --port="$DB_PORT" --lower-case-table-names=1 \
        --character-set-server=utf8mb4 --collation-server=utf8mb4_unicode_ci --skip-log-bin \
        --log-error="$DIR/mariadb.err" >/dev/null 2>&1 < /dev/null &
    wait_for "MariaDB" 60 port_open "$DB_PORT" || { tail -20 "$DIR/mariadb.err" >&2; exit 1; }
fi

# The login and the databases (as root over the private socket where this script started MariaDB,
# else as sa over TCP).
if [ -S "$SOCK" ]; then mysql_admin=(mariadb --no-defaults --socket="$SOCK" -uroot)
else mysql_admin=(mariadb --no-defaults --protocol=tcp -h127.0.0.1 -P"$DB_PORT" -u"$LOGIN" -p"$PASSWORD"); fi
wait_for "MariaDB login" 30 "${mysql_admin[@]}" -e "SELECT 1" >/dev/null 2>&1
{
    for host in 127.0.0.1 localhost '%'; do
        echo "CREATE USER IF NOT EXISTS '$LOGIN'@'$host' IDENTIFIED BY '$PASSWORD';"
        echo "GRANT ALL PRIVILEGES ON *.* TO '$LOGIN'@'$host' WITH GRANT OPTION;"
    done
    echo "CREATE DATABASE IF NOT EXISTS master;"
    echo "CREATE DATABASE IF NOT EXISTS ZALVOVAN; USE ZALVOVAN;"
    cat "$ROOT/src/Schema/obredex.sql"
    for company in FIRMA1 FIRMA2; do
        echo "CREATE DATABASE IF NOT EXISTS $company; USE $company;"
        cat "$ROOT/stubs/SqlServer/erp.sql"
    done
} | "${mysql_admin[@]}"
echo "MariaDB: 127.0.0.1:$DB_PORT (data $DIR/data), login $LOGIN, databases master ZALVOVAN FIRMA1 FIRMA2"

# ---- SQL Server stand-in ----
dotnet build "$ROOT/stubs/SqlServer/SqlServer.vbproj" -c Release -nologo -v q >"$DIR/build.log" 2>&1 \
    || { cat "$DIR/build.log" >&2; exit 1; }
DLL="$ROOT/stubs/SqlServer/bin/Release/net10.0/SqlServer.dll"
PIDFILE="$DIR/sqlserver.pid"
# A stand-in that this script started from an older build is replaced.
if port_open "$SQL_PORT" && [ -f "$PIDFILE" ] && [ "$DLL" -nt "$PIDFILE" ] && kill -0 "$(cat "$PIDFILE")" 2>/dev/null; then
    kill "$(cat "$PIDFILE")"
    wait_for "old SQL Server stand-in to stop" 20 bash -c "! (exec 3<>/dev/tcp/127.0.0.1/$SQL_PORT) 2>/dev/null"
fi
if ! port_open "$SQL_PORT"; then
    setsid nohup dotnet "$DLL" --port "$SQL_PORT" --mariadb-port "$DB_PORT" >>"$DIR/sqlserver.log" 2>&1 < /dev/null &
    echo $! > "$PIDFILE"
    wait_for "SQL Server stand-in" 60 port_open "$SQL_PORT" || { tail -20 "$DIR/sqlserver.log" >&2; exit 1; }
fi
echo "SQL Server stand-in: 127.0.0.1:$SQL_PORT (TDS, runs on MariaDB 127.0.0.1:$DB_PORT), log $DIR/sqlserver.log"
