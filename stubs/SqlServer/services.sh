#!/bin/bash
# Starts and stops the SQL Server stand-in: a private MariaDB instance (data in .run/mariadb, reached
# only through its socket, never over the network) and stubs/SqlServer, which speaks TDS on
# 127.0.0.1:$SQLSERVER_PORT (default 14330) and registers that address as the program's connection.
#   bash stubs/SqlServer/services.sh start|stop
cd "$(dirname "$0")/../.."
RUN="$PWD/.run"
PORT="${SQLSERVER_PORT:-14330}"
SOCK="/tmp/velvatix-mariadb-$PORT.sock"   # short: a socket path has at most 107 characters
DB=LANLETEC
LOGIN=sa
PASS=velvatix-stand-in
ME="$(id -un)"

case "$1" in
start)
    mkdir -p "$RUN"
    [ -f "$RUN/sqlserver.pid" ] && kill "$(cat "$RUN/sqlserver.pid")" 2>/dev/null && sleep 0.5
    if [ ! -d "$RUN/mariadb/mysql" ]; then
        mariadb-install-db --no-defaults --datadir="$RUN/mariadb" --user="$ME" --lower-case-table-names=1 \
            >"$RUN/mariadb-install.log" 2>&1 || { cat "$RUN/mariadb-install.log"; exit 1; }
    fi
    if ! mariadb-admin --socket="$SOCK" ping >/dev/null 2>&1; then
        setsid mariadbd --no-defaults --datadir="$RUN/mariadb" --socket="$SOCK" --skip-networking \
            --user="$ME" --pid-file="$RUN/mariadb.pid" --log-error="$RUN/mariadb.log" \
            --lower-case-table-names=1 --sql-mode=MSSQL,NO_BACKSLASH_ESCAPES \
            --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci </dev/null >/dev/null 2>&1 &
        for i in $(seq 120); do
            mariadb-admin --socket="$SOCK" ping >/dev/null 2>&1 && break
            sleep 0.5
        done
    fi
    mariadb --socket="$SOCK" -e "CREATE DATABASE IF NOT EXISTS $DB;
        CREATE USER IF NOT EXISTS '$LOGIN'@'localhost' IDENTIFIED BY '$PASS';
        GRANT ALL ON *.* TO '$LOGIN'@'localhost';" || { cat "$RUN/mariadb.log"; exit 1; }
    mono stubs/SqlServer/bin/Debug/SqlServer.exe \
        --register "Data Source=127.0.0.1,$PORT;Initial Catalog=$DB;User ID=$LOGIN;Password=$PASS" || exit 1
    setsid mono stubs/SqlServer/bin/Debug/SqlServer.exe --port "$PORT" --mariadb "$SOCK" \
        </dev/null >"$RUN/sqlserver.log" 2>&1 &
    echo $! >"$RUN/sqlserver.pid"
    for i in $(seq 60); do
        grep -q "^Listening" "$RUN/sqlserver.log" && exit 0
        kill -0 "$(cat "$RUN/sqlserver.pid")" 2>/dev/null || break
        sleep 0.5
    done
    cat "$RUN/sqlserver.log"
    exit 1
    ;;
stop)
    [ -f "$RUN/sqlserver.pid" ] && kill "$(cat "$RUN/sqlserver.pid")" 2>/dev/null
    rm -f "$RUN/sqlserver.pid"
    mariadb-admin --socket="$SOCK" shutdown >/dev/null 2>&1
    exit 0
    ;;
*)
    echo "usage: $0 start|stop" >&2
    exit 2
    ;;
esac
