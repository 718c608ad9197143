#!/usr/bin/env bash
# Stand-in for the Oracle server that the program was written for: starts a private MariaDB server
# (Debian's mariadb-server) on 127.0.0.1 only, with a port and data folder of its own, creates the
# database and its user, loads db/schema.sql and returns once the server answers.
# Run again, it reuses the server that is already running.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
PORT=${SYOHN_DB_PORT:-3407}
DATA=${SYOHN_DB_DIR:-/tmp/syohn-mariadb}
SOCK=$DATA/mysqld.sock
ME=$(id -un)
ping() { mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; }

if ! ping; then
    if [ ! -d "$DATA/mysql" ]; then
        mkdir -p "$DATA"
        mariadb-install-db --datadir="$DATA" --user="$ME" --auth-root-authentication-method=socket \
            --skip-test-db >"$DATA/install.log" 2>&1
    fi
    setsid mariadbd --no-defaults --datadir="$DATA" --socket="$SOCK" --pid-file="$DATA/mysqld.pid" \
        --port="$PORT" --bind-address=127.0.0.1 --user="$ME" --character-set-server=utf8mb4 \
        --log-error="$DATA/error.log" </dev/null >/dev/null 2>&1 &
    for _ in $(seq 1 60); do ping && break; sleep 1; done
    ping || { echo "the stand-in database server did not start; see $DATA/error.log" >&2; exit 1; }
fi

mariadb --socket="$SOCK" -uroot <<SQL
CREATE DATABASE IF NOT EXISTS SYOHN_DB CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'syohn'@'127.0.0.1' IDENTIFIED BY 'syohn';
CREATE USER IF NOT EXISTS 'syohn'@'localhost' IDENTIFIED BY 'syohn';
GRANT ALL ON SYOHN_DB.* TO 'syohn'@'127.0.0.1';
GRANT ALL ON SYOHN_DB.* TO 'syohn'@'localhost';
SQL
mariadb --socket="$SOCK" -uroot --default-character-set=utf8mb4 SYOHN_DB <"$ROOT/db/schema.sql"
echo "stand-in database up on 127.0.0.1:$PORT (data in $DATA)"
