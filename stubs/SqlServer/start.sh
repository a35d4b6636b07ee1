#!/bin/bash
# Starts what stands in for Microsoft SQL Server here: a private MariaDB instance (loopback and socket
# only) holding the ElroNix database, and the TDS stand-in (stubs/SqlServer) in front of it on the
# SQL Server port. Each part is installed, created or started only when it is missing or not running.
set -e
ROOT=$(cd "$(dirname "$0")/../.." && pwd)
# Another ELRONIX_SQL_PORT gets its own MariaDB instance too (e.g. one each for work trees side by side).
DATA=${ELRONIX_MARIADB_DATA:-/var/lib/elronix-mariadb${ELRONIX_SQL_PORT:+-$ELRONIX_SQL_PORT}}
RUN=/run/elronix-mariadb${ELRONIX_SQL_PORT:+-$ELRONIX_SQL_PORT}
SOCK=$RUN/mysqld.sock
PORT=${ELRONIX_SQL_PORT:-1433}
EXE=$ROOT/stubs/SqlServer/bin/Release/net48/SqlServer.exe
SQL="mariadb --no-defaults --default-character-set=utf8mb4 --socket=$SOCK -uroot"

need=""
command -v mariadbd >/dev/null || need="$need mariadb-server"
command -v mariadb-dump >/dev/null || need="$need mariadb-client"
command -v mono >/dev/null || need="$need mono-complete"
if [ -n "$need" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi

if ! $SQL -e "SELECT 1" >/dev/null 2>&1; then
  if [ ! -d "$DATA/mysql" ]; then
    mkdir -p "$DATA" && chown mysql:mysql "$DATA"
    mariadb-install-db --no-defaults --user=mysql --datadir="$DATA" --lower-case-table-names=1 \
      --auth-root-authentication-method=normal --skip-test-db >/dev/null
  fi
  mkdir -p "$RUN" && chown mysql:mysql "$RUN"
  setsid mariadbd --no-defaults --user=mysql --datadir="$DATA" --socket="$SOCK" --pid-file="$RUN/mysqld.pid" \
    --skip-networking --lower-case-table-names=1 --character-set-server=utf8mb4 \
    --collation-server=utf8mb4_general_ci --log-error="$DATA/error.log" </dev/null >/dev/null 2>&1 &
  for i in $(seq 60); do $SQL -e "SELECT 1" >/dev/null 2>&1 && break; sleep 0.5; done
  $SQL -e "SELECT 1" >/dev/null || { echo "MariaDB did not start, see $DATA/error.log" >&2; exit 1; }
fi

# The database from ElroNix/sql/*.sql, in file-name order; dropped again when a file fails.
# ELRONIX_DB_NEU=1 drops it first, so that it is made anew (the tests start from an empty database).
[ -n "${ELRONIX_DB_NEU:-}" ] && $SQL -e "DROP DATABASE IF EXISTS ElroNix"
if ls "$ROOT"/ElroNix/sql/*.sql >/dev/null 2>&1 && [ -z "$($SQL -N -e "SHOW DATABASES LIKE 'elronix'")" ]; then
  $SQL -e "CREATE DATABASE ElroNix CHARACTER SET utf8mb4"
  for f in "$ROOT"/ElroNix/sql/*.sql; do
    $SQL ElroNix < "$f" || { $SQL -e "DROP DATABASE ElroNix"; echo "failed: $f" >&2; exit 1; }
  done
fi

if ! (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
  if [ ! -f "$EXE" ] || [ -n "$(find "$ROOT/stubs/SqlServer" -name '*.vb*' -not -path '*/obj/*' -newer "$EXE")" ]; then
    out=$(dotnet build -c Release -v q --nologo "$ROOT/stubs/SqlServer/SqlServer.vbproj" 2>&1) || { echo "$out" >&2; exit 1; }
  fi
  setsid mono "$EXE" --port "$PORT" --socket "$SOCK" </dev/null >>"$DATA/standin.log" 2>&1 &
  for i in $(seq 60); do (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null && exit 0; sleep 0.5; done
  echo "SQL Server stand-in did not start, see $DATA/standin.log" >&2; exit 1
fi
