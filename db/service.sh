#!/bin/bash
# The database service: a private MariaDB instance (data, socket and logs in db/data/, port 3307 on
# 127.0.0.1 only) that holds the data, and the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:1433
# that the program's SqlClient talks to.
#   db/service.sh start   start both if not running, create the database and login of the settings'
#                         defaults (dalnovel / dalnovel / dalnovel), load db/[0-9]*.sql in name order
#   db/service.sh stop    stop both
set -e
ROOT=$(cd "$(dirname "$0")/.." && pwd)
DATA=$ROOT/db/data
SOCK=$DATA/mariadb.sock
PORT=3307
DB=dalnovel DBUSER=dalnovel DBPASS=dalnovel
STUB=$ROOT/stubs/SqlServer
EXE=$STUB/bin/Debug/net48/SqlServer.exe

sql() { mariadb --socket="$SOCK" -uroot "$@"; }
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
down() { ! up "$1"; }
wait_for() { for _ in $(seq 120); do "$@" && return 0; sleep 0.5; done; return 1; }

start() {
  mkdir -p "$DATA"
  if ! mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
    if [ ! -d "$DATA/db/mysql" ]; then
      mariadb-install-db --no-defaults --user=root --datadir="$DATA/db" --lower-case-table-names=1 \
        --skip-test-db >"$DATA/install.log" 2>&1
    fi
    setsid mariadbd --no-defaults --user=root --datadir="$DATA/db" --socket="$SOCK" --port=$PORT \
      --bind-address=127.0.0.1 --skip-name-resolve --pid-file="$DATA/mariadb.pid" \
      --log-error="$DATA/mariadb.log" --lower-case-table-names=1 \
      --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci </dev/null >/dev/null 2>&1 &
    wait_for mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1 || { echo "MariaDB did not start, see $DATA/mariadb.log" >&2; exit 1; }
  fi
  sql <<EOF
CREATE DATABASE IF NOT EXISTS $DB;
CREATE USER IF NOT EXISTS '$DBUSER'@'localhost' IDENTIFIED BY '$DBPASS';
CREATE USER IF NOT EXISTS '$DBUSER'@'127.0.0.1' IDENTIFIED BY '$DBPASS';
GRANT ALL ON $DB.* TO '$DBUSER'@'localhost';
GRANT ALL ON $DB.* TO '$DBUSER'@'127.0.0.1';
EOF
  for f in "$ROOT"/db/[0-9]*.sql; do
    [ -e "$f" ] || continue
    sql "$DB" <"$f" || { echo "loading $f failed" >&2; exit 1; }
  done

  if ! up 1433; then
    if [ ! -f "$EXE" ] || [ -n "$(find "$STUB" -maxdepth 1 -newer "$EXE" \( -name '*.vb' -o -name '*.vbproj' \))" ]; then
      dotnet build "$STUB/SqlServer.vbproj" -nologo -v q >"$DATA/build.log" 2>&1 || { cat "$DATA/build.log" >&2; exit 1; }
    fi
    MONO_IOMAP=all setsid mono "$EXE" $PORT </dev/null >>"$DATA/sqlserver.log" 2>&1 &
    echo $! >"$DATA/sqlserver.pid"
    wait_for up 1433 || { echo "the SQL Server stand-in did not start, see $DATA/sqlserver.log" >&2; exit 1; }
  fi
  echo "database service running: MariaDB on 127.0.0.1:$PORT, SQL Server stand-in on 127.0.0.1:1433"
}

stop() {
  if [ -f "$DATA/sqlserver.pid" ]; then
    kill "$(cat "$DATA/sqlserver.pid")" 2>/dev/null || true
    rm -f "$DATA/sqlserver.pid"
    wait_for down 1433 || true
  fi
  mariadb-admin --socket="$SOCK" -uroot shutdown 2>/dev/null || true
  echo "database service stopped"
}

case "$1" in
  start) start ;;
  stop) stop ;;
  *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac
