#!/usr/bin/env bash
# Creates the program's databases on the local MariaDB (started with scripts/mariadb.sh start,
# which this script runs first) from the SQL files in 001_LODGE/db/:
#   main      4Lodge                 4lodge-schema.sql, 4lodge-procedures.sql, 4lodge-seed.sql
#   pricing   Pricing                pricing.sql, pricing-seed.sql   (the POS product's database)
#   template  4LodgeTemplateReport   report-template.sql             (per-user report database)
# and writes the template as a dump that loads into any database name, to the file named
#   C:\4LodgeServer\SQLData\4LodgeTemplateReport.bak
# in the folder the program runs in (LODGE_MACHINE, default run/lodge): the file the login "restores" as
# Lodgereport<UserID>. Under Mono a Windows path is one file name in the working folder.
#
# Names (MariaDB folds them to lower case):
#   LODGE_DB_PREFIX, LODGE_DB_SUFFIX   put around the main and Pricing names, e.g.
#                                      LODGE_DB_PREFIX=test_ scripts/db-create.sh
#                                      -> test_4lodge, test_pricing, test_4lodgetemplatereport
#   LODGE_DB_MAIN, LODGE_DB_PRICING    set a name outright, e.g.
#                                      LODGE_DB_MAIN=test4lodge scripts/db-create.sh
#                                      -> test4lodge, pricing, test4lodgetemplatereport
#   LODGE_DB_TEMPLATE                  default: the main name + "templatereport"
# The template's views name its main database, and the main database's views name Pricing, as
# created by this run. A test copy should also give its own LODGE_MACHINE (its run folder), or
# the template dump of the default run folder is replaced by one that names the test copy.
#
# Idempotent: a database that does not exist (or has no tables) is created, filled and seeded. One
# that has tables gets its schema and procedure files again (CREATE ... IF NOT EXISTS / OR
# REPLACE: missing objects are added, nothing is dropped) and no seed. The template dump is
# written every time. A fresh copy for a test: drop it first
# (scripts/mariadb.sh sql -e 'DROP DATABASE test4lodge').
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
DB="$ROOT/001_LODGE/db"
RUN="${LODGE_RUN:-$ROOT/run}"
SOCK="$RUN/mariadb.sock"
MACHINE="${LODGE_MACHINE:-$RUN/lodge}"

P="${LODGE_DB_PREFIX:-}"; S="${LODGE_DB_SUFFIX:-}"
MAIN="$(echo "${LODGE_DB_MAIN:-${P}4Lodge${S}}" | tr 'A-Z' 'a-z')"
PRICING="$(echo "${LODGE_DB_PRICING:-${P}Pricing${S}}" | tr 'A-Z' 'a-z')"
TEMPLATE="$(echo "${LODGE_DB_TEMPLATE:-${MAIN}templatereport}" | tr 'A-Z' 'a-z')"

"$ROOT/scripts/mariadb.sh" start
sql() { "$ROOT/scripts/mariadb.sh" sql --default-character-set=utf8mb4 "$@"; }

# The files name the other databases `4lodge` and `pricing`; use this run's names.
names() { sed -e "s/\`4lodge\`\./\`$MAIN\`./g" -e "s/\`pricing\`\./\`$PRICING\`./g" "$@"; }

# create <database> <schema files...> -- <seed files...>
create() {
  local name="$1"; shift
  local schema=() seed=() part=schema
  for f in "$@"; do
    if [ "$f" = "--" ]; then part=seed; continue; fi
    if [ $part = schema ]; then schema+=("$DB/$f"); else seed+=("$DB/$f"); fi
  done
  local tables
  tables="$(sql -N -e "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = '$name'")"
  sql -e "CREATE DATABASE IF NOT EXISTS \`$name\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci"
  names "${schema[@]}" | sql "$name"
  if [ "$tables" = "0" ]; then
    if [ ${#seed[@]} -gt 0 ]; then names "${seed[@]}" | sql "$name"; fi
    echo "created $name"
  else
    echo "updated $name"
  fi
}

create "$PRICING" pricing.sql -- pricing-seed.sql
create "$MAIN" 4lodge-schema.sql 4lodge-procedures.sql -- 4lodge-seed.sql
create "$TEMPLATE" report-template.sql

# The template as a plain dump: no CREATE DATABASE/USE, no DEFINER, so it loads into any
# database by any user.
BAK="$MACHINE/C:\\4LodgeServer\\SQLData\\4LodgeTemplateReport.bak"
mkdir -p "$MACHINE"
mariadb-dump --protocol=socket -S "$SOCK" -uroot --skip-comments --skip-add-locks --skip-lock-tables \
  --hex-blob --no-tablespaces "$TEMPLATE" \
  | sed -E -e '/^\/\*M!999999/d' -e 's/DEFINER=`[^`]*`@`[^`]*` //' > "$BAK.tmp"
mv "$BAK.tmp" "$BAK"
echo "wrote $BAK"
