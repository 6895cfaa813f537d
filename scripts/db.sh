#!/usr/bin/env bash
# Private MariaDB server for the program and its tests: data in a folder of our own, listening on 127.0.0.1.
#   scripts/db.sh start <datadir> [port]   starts it (first start: creates it and loads db/*.sql in order)
#   scripts/db.sh stop <datadir>           stops it
set -euo pipefail
shopt -s nullglob
root="$(cd "$(dirname "$0")/.." && pwd)"
cmd="$1"; dir="$(mkdir -p "$2" && cd "$2" && pwd)"; port="${3:-3310}"
sock="$dir/mysqld.sock"
case "$cmd" in
start)
    fresh=0
    if [ ! -d "$dir/data/mysql" ]; then
        mariadb-install-db --no-defaults --datadir="$dir/data" --user="$(id -un)" --auth-root-authentication-method=normal --skip-test-db >"$dir/install.log" 2>&1
        fresh=1
    fi
    mariadbd --no-defaults --datadir="$dir/data" --socket="$sock" --port="$port" --bind-address=127.0.0.1 \
        --pid-file="$dir/mysqld.pid" --user="$(id -un)" --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
        --log-error="$dir/error.log" --skip-log-bin >/dev/null 2>&1 &
    for _ in $(seq 1 60); do mariadb-admin --no-defaults -S "$sock" -uroot ping >/dev/null 2>&1 && break; sleep 0.5; done
    if [ "$fresh" = 1 ]; then
        mariadb --no-defaults -S "$sock" -uroot -e "CREATE DATABASE garnevik_pos CHARACTER SET utf8mb4; CREATE USER 'pos'@'127.0.0.1' IDENTIFIED BY 'pos'; GRANT ALL ON garnevik_pos.* TO 'pos'@'127.0.0.1';"
        for f in "$root"/db/*.sql; do
            mariadb --no-defaults --default-character-set=utf8mb4 -S "$sock" -uroot garnevik_pos < "$f" || { echo "db: loading $f failed" >&2; exit 1; }
        done
    fi
    ;;
stop)
    [ -f "$dir/mysqld.pid" ] && mariadb-admin --no-defaults -S "$sock" -uroot shutdown >/dev/null 2>&1 || true
    ;;
esac
