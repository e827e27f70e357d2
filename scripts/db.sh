#!/bin/sh
# Private MariaDB server standing in for the Oracle server.
#   scripts/db.sh          start if not running; load db/*.sql when the schema is missing
#   scripts/db.sh reload   start if not running; (re)load db/*.sql (drops and recreates the tables)
#   scripts/db.sh stop     stop the server
# Data, socket, pid and log live in .db/ under the repo.
set -e
cd "$(dirname "$0")/.."
D="$PWD/.db"; SOCK="$D/mysqld.sock"; ME="$(id -un)"
# Port, user and password as the program's settings file names them (Xmlオラクル = host:port/database).
INI=src/INI/H1003FT_初期設定.xml
ini() { LC_ALL=C sed -n "s:.*<$1>\(.*\)</$1>.*:\1:p" "$INI"; }
PORT=$(LC_ALL=C sed -n 's:.*>[^<]*\:\([0-9]*\)/[^<]*<.*:\1:p' "$INI"); DBUSER=$(ini XmlDB_USER); DBPASS=$(ini XmlDB_PASSWORD)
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

sql <<SQL
CREATE DATABASE IF NOT EXISTS H1003FT CHARACTER SET utf8mb4 COLLATE utf8mb4_bin;
CREATE USER IF NOT EXISTS '$DBUSER'@'127.0.0.1' IDENTIFIED BY '$DBPASS';
CREATE USER IF NOT EXISTS '$DBUSER'@'localhost' IDENTIFIED BY '$DBPASS';
GRANT ALL ON H1003FT.* TO '$DBUSER'@'127.0.0.1', '$DBUSER'@'localhost';
SQL

if [ "$1" = reload ] || [ -z "$(sql -N H1003FT -e "SHOW TABLES LIKE 'KMF'")" ]; then
  load() { sql --init-command="SET sql_mode='ORACLE,EMPTY_STRING_IS_NULL'" H1003FT <"$1"; }
  load db/schema.sql
  for f in db/*.sql; do [ "$f" = db/schema.sql ] || load "$f"; done
fi
