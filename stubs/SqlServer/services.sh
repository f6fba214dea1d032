#!/usr/bin/env bash
# Stand-in for Microsoft SQL Server: starts and stops what it needs. MariaDB runs as a plain process
# (data under a temporary folder, 127.0.0.1:33306, utf8mb4) and this folder's TDS program listens on
# 127.0.0.1:14330 for System.Data.SqlClient, handing every request on to MariaDB.
#   services.sh start [db ...]  start both unless something already listens on their ports, then drop,
#                               recreate and load each named database from 001_SELRALIO/db/*.sql
#   services.sh stop            stop what this script started
# The login is User ID=selralio, Password=selralio (all privileges).
set -euo pipefail
export LC_COLLATE=C

HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
ROOT="$(cd "$HERE/../.." && pwd)"
RUN="${TMPDIR:-/tmp}/selralio-services"
DB_PORT=33306
TDS_PORT=14330
DB_USER=selralio
export MYSQL_PWD=selralio

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

running() { # pid file name, process name: whether the process this script started still runs
    local file="$RUN/$1.pid"
    [ -f "$file" ] && kill -0 "$(cat "$file")" 2>/dev/null && tr '\0' ' ' <"/proc/$(cat "$file")/cmdline" | grep -q "$2"
}

wait_for() { # what, command...
    local what=$1; shift
    for _ in $(seq 1 300); do "$@" && return 0; sleep 0.1; done
    echo "services.sh: $what did not start (see $RUN)" >&2
    return 1
}

db_ping() { mariadb-admin --socket="$1" -u"$(id -un)" ping >/dev/null 2>&1; }

start_mariadb() {
    { running mariadbd mariadbd || listening "$DB_PORT"; } && return 0
    local data="$RUN/mariadb" user=() sock_user=()
    mkdir -p "$data"
    if [ "$(id -u)" = 0 ]; then user=(--user=root); else sock_user=(--auth-root-socket-user="$(id -un)"); fi
    if [ ! -d "$data/data/mysql" ]; then
        mariadb-install-db --no-defaults "${user[@]}" --datadir="$data/data" --auth-root-authentication-method=socket \
            "${sock_user[@]}" --skip-test-db >"$data/install.log" 2>&1
    fi
    "$(command -v mariadbd || echo /usr/sbin/mariadbd)" --no-defaults "${user[@]}" --datadir="$data/data" \
        --socket="$data/mariadbd.sock" --port="$DB_PORT" --bind-address=127.0.0.1 --pid-file="$data/mariadbd.pid" \
        --log-error="$data/error.log" --skip-name-resolve --character-set-server=utf8mb4 \
        --collation-server=utf8mb4_general_ci --innodb-buffer-pool-size=64M --skip-log-bin >/dev/null 2>&1 &
    echo $! >"$RUN/mariadbd.pid"
    wait_for MariaDB db_ping "$data/mariadbd.sock"
    mariadb --socket="$data/mariadbd.sock" -u"$(id -un)" -e \
        "CREATE USER IF NOT EXISTS '$DB_USER'@'127.0.0.1' IDENTIFIED BY '$MYSQL_PWD';
         GRANT ALL PRIVILEGES ON *.* TO '$DB_USER'@'127.0.0.1';"
}

start_standin() {
    { running standin SqlServerStandIn || listening "$TDS_PORT"; } && return 0
    local out="$RUN/standin" dll="$RUN/standin/SqlServerStandIn.dll"
    if [ ! -f "$dll" ] || [ -n "$(find "$HERE" -maxdepth 1 \( -name '*.cs' -o -name '*.csproj' \) -newer "$dll")" ]; then
        dotnet build "$HERE/SqlServer.csproj" -c Release -o "$out" -nologo -v q >"$RUN/build.log" 2>&1 \
            || { cat "$RUN/build.log" >&2; return 1; }
    fi
    nohup dotnet "$dll" "$TDS_PORT" "$DB_PORT" >"$RUN/standin.log" 2>&1 &
    echo $! >"$RUN/standin.pid"
    wait_for "the SQL Server stand-in" listening "$TDS_PORT"
    kill -0 "$(cat "$RUN/standin.pid")" 2>/dev/null \
        || { rm -f "$RUN/standin.pid"; echo "services.sh: the SQL Server stand-in stopped (see $RUN/standin.log)" >&2; return 1; }
}

load_database() { # name
    local db=$1
    mariadb -h127.0.0.1 -P"$DB_PORT" -u"$DB_USER" -e \
        "DROP DATABASE IF EXISTS \`$db\`; CREATE DATABASE \`$db\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;"
    for f in "$ROOT"/001_SELRALIO/db/*.sql; do
        [ -e "$f" ] || continue
        mariadb -h127.0.0.1 -P"$DB_PORT" -u"$DB_USER" "$db" <"$f" \
            || { echo "services.sh: loading $(basename "$f") into $db failed" >&2; return 1; }
    done
}

stop_pid() { # pid file name, process name
    local file="$RUN/$1.pid" pid
    if running "$1" "$2"; then
        pid=$(cat "$file")
        kill "$pid"
        for _ in $(seq 1 300); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
    fi
    rm -f "$file"
}

case "${1:-}" in
    start)
        shift
        mkdir -p "$RUN"
        start_mariadb
        start_standin
        for db in "$@"; do load_database "$db"; done
        echo "MariaDB on 127.0.0.1:$DB_PORT, SQL Server stand-in on 127.0.0.1:$TDS_PORT${*:+ (loaded: $*)}"
        ;;
    stop)
        stop_pid standin SqlServerStandIn
        stop_pid mariadbd mariadbd
        ;;
    *)
        echo "usage: $0 start [db ...] | stop" >&2
        exit 2
        ;;
esac
