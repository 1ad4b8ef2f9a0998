#!/usr/bin/env bash
# Starts the backup utility (002_quadaVia) under Mono, the way the lodge program starts it:
# builds it if needed, starts the SQL Server stand-in (MariaDB), seeds the ODBC DSN "ELVERIO"
# that the utility reads (no program writes it) if it is missing, and runs the utility from the
# run folder. It ends by itself when the backup is done; the backup (a zip file named
# BackUp_<dd_MMM_yyyy>.rar) lands in the Backup folder beside the exe, a copy in the run folder's
# "C:\cyreTiaSupport\Backup\" file.
#   scripts/start-backup.sh
set -e
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
RUN="${LODGE_RUN:-$ROOT/run}"
SRC="$ROOT/002_quadaVia/src"
EXE="$SRC/bin/Release/net48/quadaVia.exe"
DB_USER="${LODGE_DB_USER:-sa}"
DB_PASS="${LODGE_DB_PASS:-Lodge2026}"

if [ ! -f "$EXE" ] || [ -n "$(find "$SRC" "$ROOT/stubs/ADODB" \( -path '*/bin' -o -path '*/obj' \) -prune -o -type f -newer "$EXE" -print | head -1)" ]; then
  dotnet build "$SRC/quadaVia.vbproj" -nologo -v q -c Release >&2
fi

"$ROOT/scripts/mariadb.sh" start

# Mono's emulated registry: HKCU\Software\ODBC\odbc.ini\ELVERIO (Server, UserName, Password).
DSN="$HOME/.mono/registry/CurrentUser/software/odbc/odbc.ini/elverio"
if [ ! -f "$DSN/values.xml" ]; then
  mkdir -p "$DSN"
  cat > "$DSN/values.xml" <<XML
<values>
<value name="Server"
type="string">(local)</value>
<value name="UserName"
type="string">$DB_USER</value>
<value name="Password"
type="string">$DB_PASS</value>
</values>
XML
fi

mkdir -p "$RUN"
cd "$RUN"
if [ -z "$DISPLAY" ]; then
  exec xvfb-run -a mono "$EXE" "$@"
else
  exec mono "$EXE" "$@"
fi
