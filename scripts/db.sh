#!/bin/sh
# Private MariaDB server standing in for the Oracle server (see DESIGN.md).
#   scripts/db.sh          start if not running; load db/*.sql when the schema is missing
#   scripts/db.sh reload   start if not running; (re)load db/*.sql (drops and recreates the tables)
#   scripts/db.sh stop     stop the server
# Data, socket, pid and log live in .db/ under the repo. Port: $DB_PORT, default 33306.
set -e
cd "$(dirname "$0")/.."
D="$PWD/.db"; SOCK="$D/mysqld.sock"; PORT="${DB_PORT:-33306}"; ME="$(id -un)"
PATH="$PATH:/usr/sbin:/usr/local/sbin"
sql() { mariadb --no-defaults -u"$ME" --socket="$SOCK" "$@"; }
up() { sql -e 'SELECT 1' >/dev/null 2>&1; }

if [ "$1" = stop ]; then
  [ -f "$D/mysqld.pid" ] || exit 0
  kill "$(cat "$D/mysqld.pid")" 2>/dev/null || true
  while [ -f "$D/mysqld.pid" ]; do sleep 0.2; done
  exit 0
fi

if ! up; then
  mkdir -p "$D"
  [ -d "$D/data/mysql" ] || mariadb-install-db --no-defaults --user="$ME" --datadir="$D/data" \
    --auth-root-authentication-method=socket >"$D/install.log" 2>&1
  setsid mariadbd --no-defaults --user="$ME" --datadir="$D/data" --socket="$SOCK" --port="$PORT" \
    --bind-address=127.0.0.1 --pid-file="$D/mysqld.pid" --log-error="$D/mysqld.log" \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_bin </dev/null >/dev/null 2>&1 &
  i=0; until up; do i=$((i+1)); [ $i -lt 300 ] || { cat "$D/mysqld.log" >&2; exit 1; }; sleep 0.2; done
fi

sql <<'SQL'
CREATE DATABASE IF NOT EXISTS H1003FT CHARACTER SET utf8mb4 COLLATE utf8mb4_bin;
CREATE USER IF NOT EXISTS 'h1003ft'@'127.0.0.1' IDENTIFIED BY 'h1003ft';
CREATE USER IF NOT EXISTS 'h1003ft'@'localhost' IDENTIFIED BY 'h1003ft';
GRANT ALL ON H1003FT.* TO 'h1003ft'@'127.0.0.1', 'h1003ft'@'localhost';
SQL

if [ "$1" = reload ] || [ -z "$(sql -N H1003FT -e "SHOW TABLES LIKE 'KMF'")" ]; then
  load() { sql --init-command="SET sql_mode='ORACLE,EMPTY_STRING_IS_NULL'" H1003FT <"$1"; }
  load db/schema.sql
  for f in db/*.sql; do [ "$f" = db/schema.sql ] || load "$f"; done
fi
