#!/usr/bin/env bash
# Starts the SQL Server stand-in (MariaDB on 127.0.0.1) with its own data folder under run/,
# if it isn't running, and makes the login the program's DB.Ini names.
#   scripts/mariadb.sh start      start the server (idempotent)
#   scripts/mariadb.sh stop       stop it
#   scripts/mariadb.sh sql ...    run the mariadb client against it
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
RUN="${LODGE_RUN:-$ROOT/run}"
DATA="$RUN/mariadb"
PORT="${LODGE_DB_PORT:-3306}"
SOCK="$RUN/mariadb.sock"
CNF="$RUN/my.cnf"
DB_USER="${LODGE_DB_USER:-sa}"
DB_PASS="${LODGE_DB_PASS:-Lodge2026}"

client() { mariadb --protocol=socket -S "$SOCK" -uroot "$@"; }

write_cnf() {
  mkdir -p "$RUN"
  cat > "$CNF" <<CNF
[mysqld]
user=root
datadir=$DATA
socket=$SOCK
port=$PORT
bind-address=127.0.0.1
pid-file=$RUN/mariadb.pid
log-error=$RUN/mariadb.err
sql_mode=MSSQL
lower_case_table_names=1
character-set-server=utf8mb4
collation-server=utf8mb4_general_ci
skip-name-resolve
max_connections=500
secure-file-priv=
CNF
}

case "${1:-start}" in
  start)
    if client -e "select 1" >/dev/null 2>&1; then exit 0; fi
    write_cnf
    if [ ! -d "$DATA/mysql" ]; then
      mariadb-install-db --defaults-file="$CNF" --auth-root-authentication-method=normal >/dev/null
    fi
    (mariadbd --defaults-file="$CNF" >/dev/null 2>&1 &)
    for i in $(seq 1 60); do
      client -e "select 1" >/dev/null 2>&1 && break
      sleep 0.5
    done
    client -e "CREATE USER IF NOT EXISTS '$DB_USER'@'%' IDENTIFIED BY '$DB_PASS'; GRANT ALL ON *.* TO '$DB_USER'@'%' WITH GRANT OPTION; CREATE USER IF NOT EXISTS '$DB_USER'@'localhost' IDENTIFIED BY '$DB_PASS'; GRANT ALL ON *.* TO '$DB_USER'@'localhost' WITH GRANT OPTION;"
    ;;
  stop)
    client -e "shutdown" >/dev/null 2>&1 || true
    ;;
  sql)
    shift; client "$@"
    ;;
esac
