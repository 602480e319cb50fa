#!/usr/bin/env bash
# Private MariaDB for the program and its tests: 127.0.0.1:${DB_PORT:-3307}, data in .run/mariadb.
#   bash scripts/db.sh start | stop | reset [database] | ensure [database]
# reset: (re)creates the database from db/schema.sql and db/seed.sql.
# ensure: creates and seeds it only when it does not exist yet.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
run=${DB_RUN:-$top/.run}
port=${DB_PORT:-3307}
sock=$run/mariadb.sock
cli() { mariadb --protocol=socket -S "$sock" -uroot "$@"; }
start() {
  mkdir -p "$run"
  if [ -S "$sock" ] && cli -e 'select 1' >/dev/null 2>&1; then return 0; fi
  if [ ! -d "$run/mariadb/mysql" ]; then
    mariadb-install-db --no-defaults --user="$(id -un)" --datadir="$run/mariadb" --auth-root-authentication-method=socket >"$run/install.log" 2>&1
  fi
  mariadbd --no-defaults --user="$(id -un)" --datadir="$run/mariadb" --socket="$sock" --port="$port" \
    --bind-address=127.0.0.1 --pid-file="$run/mariadb.pid" --log-error="$run/mariadb.err" \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --lower-case-table-names=1 \
    --sql-mode=NO_ENGINE_SUBSTITUTION --skip-log-bin >/dev/null 2>&1 &
  for i in $(seq 1 60); do cli -e 'select 1' >/dev/null 2>&1 && break; sleep 0.5; done
  cli -e "CREATE USER IF NOT EXISTS 'care'@'127.0.0.1' IDENTIFIED BY 'care'; GRANT ALL ON *.* TO 'care'@'127.0.0.1'; GRANT ALL ON *.* TO 'care'@'localhost' IDENTIFIED BY 'care';"
}
load() {
  local db=$1
  cli -e "DROP DATABASE IF EXISTS \`$db\`; CREATE DATABASE \`$db\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;"
  for f in "$top/db/schema.sql" "$top/db/seed.sql"; do
    [ -f "$f" ] && cli --default-character-set=utf8mb4 "$db" < "$f"
  done
  return 0
}
case "${1:-start}" in
  start) start ;;
  status) if [ -S "$sock" ] && cli -e 'select 1' >/dev/null 2>&1; then echo up; else echo down; fi ;;
  stop) if [ -f "$run/mariadb.pid" ]; then kill "$(cat "$run/mariadb.pid")" 2>/dev/null || true; sleep 1; fi ;;
  reset) start; load "${2:-carebilling}" ;;
  ensure) start; cli -e "use \`${2:-carebilling}\`" 2>/dev/null || load "${2:-carebilling}" ;;
  *) echo "usage: $0 start|stop|reset [db]|ensure [db]"; exit 2 ;;
esac
