#!/bin/bash
# Starts the local MariaDB (own data folder, 127.0.0.1), creates and seeds the work and main databases on
# first use, then starts a program with mono:
#   ./run.sh                 the scheduler (ZalleVo)
#   ./run.sh printwo <id>    PrintWO, previewing work order <id>
#   ./run.sh db              only the database
#   ./run.sh reseed          only the database, with both databases created and seeded anew
set -e
ROOT="$(cd "$(dirname "$0")" && pwd)"
DBDIR="${ZALLEVO_DBDIR:-$ROOT/.db}"
PORT="${ZALLEVO_DBPORT:-3307}"
SOCK="$DBDIR/mysqld.sock"
SQL="mariadb --protocol=socket -S $SOCK -uroot"

start_db() {
  if ! [ -d "$DBDIR/mysql" ]; then
    mkdir -p "$DBDIR"
    mariadb-install-db --datadir="$DBDIR/data" --user="$(id -un)" --auth-root-authentication-method=normal >/dev/null
    touch "$DBDIR/mysql"
  fi
  if ! $SQL -e "select 1" >/dev/null 2>&1; then
    (mariadbd --no-defaults --datadir="$DBDIR/data" --port="$PORT" --bind-address=127.0.0.1 --socket="$SOCK" \
      --pid-file="$DBDIR/mysqld.pid" --user="$(id -un)" --log-error="$DBDIR/error.log" \
      --sql-mode=NO_ENGINE_SUBSTITUTION --lower-case-table-names=1 --character-set-server=utf8mb4 >/dev/null 2>&1 &)
    for i in $(seq 1 60); do $SQL -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
  fi
  [ "$1" = reseed ] && $SQL -e "DROP DATABASE IF EXISTS mcwork; DROP DATABASE IF EXISTS mcmain"
  if ! $SQL -e "use mcwork" >/dev/null 2>&1; then
    $SQL -e "CREATE USER IF NOT EXISTS 'zallevo'@'127.0.0.1' IDENTIFIED BY 'zallevo';
             CREATE USER IF NOT EXISTS 'zallevo'@'localhost' IDENTIFIED BY 'zallevo';
             CREATE DATABASE IF NOT EXISTS mcmain; CREATE DATABASE IF NOT EXISTS mcwork;
             GRANT ALL ON mcmain.* TO 'zallevo'@'127.0.0.1'; GRANT ALL ON mcwork.* TO 'zallevo'@'127.0.0.1';
             GRANT ALL ON mcmain.* TO 'zallevo'@'localhost'; GRANT ALL ON mcwork.* TO 'zallevo'@'localhost';"
    for f in "$ROOT"/db/main*.sql; do [ -f "$f" ] && $SQL mcmain < "$f"; done
    for f in "$ROOT"/db/work*.sql; do [ -f "$f" ] && $SQL mcwork < "$f"; done
  fi
}

start_db "$1"
export MONO_IOMAP=all
# The program writes US dates and money; without a language Mono takes the neutral culture.
case "${LANG:-C}" in C|C.*|POSIX) export LANG=en_US.UTF-8 ;; esac
case "$1" in
  db|reseed) ;;
  printwo) shift; exec mono "$ROOT/002_PrintWO/src/bin/Debug/PrintWO.exe" "$@" ;;
  *) exec mono "$ROOT/001_ZalleVo/src/bin/Debug/ZalleVo.exe" "$@" ;;
esac
