#!/bin/bash
# Starts and stops the SQL Server stand-in: a private MariaDB instance (data in .run/mariadb, reached
# only through its socket, never over the network) and stubs/SqlServer, which speaks TDS on
# 127.0.0.1:$SQLSERVER_PORT (default 14330) and registers that address as the program's connection,
# with the key of its named connections beside it, as a setup would.
#   bash stubs/SqlServer/services.sh start|stop
# Runs that overlap in one working tree share the services: the last stop ends them.
cd "$(dirname "$0")/../.."
RUN="$PWD/.run"
PORT="${SQLSERVER_PORT:-14330}"
SOCK="/tmp/velvatix-mariadb-$PORT.sock"   # short: a socket path has at most 107 characters
DB=LANLETEC
LOGIN=sa
PASS=velvatix-stand-in
ME="$(id -un)"
mkdir -p "$RUN"
exec 9>"$RUN/services.lock"
flock 9
USERS="$(cat "$RUN/users" 2>/dev/null || echo 0)"

case "$1" in
start)
    if [ "$USERS" -gt 0 ] && kill -0 "$(cat "$RUN/sqlserver.pid" 2>/dev/null)" 2>/dev/null; then
        echo $((USERS + 1)) >"$RUN/users"
        exit 0
    fi
    if [ ! -d "$RUN/mariadb/mysql" ]; then
        mariadb-install-db --no-defaults --datadir="$RUN/mariadb" --user="$ME" --lower-case-table-names=1 \
            >"$RUN/mariadb-install.log" 2>&1 || { cat "$RUN/mariadb-install.log"; exit 1; }
    fi
    if ! mariadb-admin --socket="$SOCK" ping >/dev/null 2>&1; then
        mkdir -p "$RUN/tmp"   # temporary tables of their own: instances of other working trees share /tmp
        mariadbd --no-defaults --datadir="$RUN/mariadb" --tmpdir="$RUN/tmp" --socket="$SOCK" --skip-networking \
            --user="$ME" --pid-file="$RUN/mariadb.pid" --log-error="$RUN/mariadb.log" \
            --lower-case-table-names=1 --sql-mode=MSSQL,NO_BACKSLASH_ESCAPES \
            --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci </dev/null >/dev/null 2>&1 9>&- &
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
    mono stubs/SqlServer/bin/Debug/SqlServer.exe --port "$PORT" --mariadb "$SOCK" </dev/null >"$RUN/sqlserver.log" 2>&1 9>&- &
    echo $! >"$RUN/sqlserver.pid"
    for i in $(seq 60); do
        if grep -q "^Listening" "$RUN/sqlserver.log"; then
            echo 1 >"$RUN/users"
            exit 0
        fi
        kill -0 "$(cat "$RUN/sqlserver.pid")" 2>/dev/null || break
        sleep 0.5
    done
    cat "$RUN/sqlserver.log"
    exit 1
    ;;
stop)
    if [ "$USERS" -gt 1 ]; then
        echo $((USERS - 1)) >"$RUN/users"
        exit 0
    fi
    echo 0 >"$RUN/users"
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
