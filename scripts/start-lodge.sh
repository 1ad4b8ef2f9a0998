#!/usr/bin/env bash
# Starts the lodge program the way an installed machine would run it:
# installs what is missing, starts the SQL Server stand-in (MariaDB) and creates the databases if missing,
# builds the program, lays out the run folder run/lodge (it stands for the machine: files under their literal
# Windows names such as "C:\4LodgeServer\DB.Ini", the launchers of programs the code starts by path) and runs
# the program under Mono (under xvfb-run when there is no display).
set -euo pipefail
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
scripts/install-deps.sh
scripts/mariadb.sh start
scripts/db-create.sh
dotnet build 001_LODGE/src/LODGE.vbproj -v q -nologo -c Release
RUN="$ROOT/run/lodge"
mkdir -p "$RUN"
cp -r 001_LODGE/src/bin/Release/net48/. "$RUN/"
if [ -f stubs/native/build.sh ]; then bash stubs/native/build.sh "$RUN"; fi
# The backup utility under the two literal names the program checks with File.Exists (a file of that name in the
# working folder), and started by Shell: Mono's Process.Start takes such a name when that file is executable and
# runs it with "\" read as "/" (a launcher under c:/4Lodge/ that runs scripts/start-backup.sh).
dotnet build 002_quadaVia/src/quadaVia.vbproj -v q -nologo -c Release
Q="$ROOT/002_quadaVia/src/bin/Release/net48"
for name in 'C:\4LODGE\quadaVia.exe' 'c:\4Lodge\quadavia.exe'; do
  cp "$Q/quadaVia.exe" "$RUN/$name"
  chmod +x "$RUN/$name"
  nested="$RUN/${name//\\//}"
  mkdir -p "$(dirname "$nested")"
  printf '#!/bin/sh\nexec "%s/scripts/start-backup.sh" "$@"\n' "$ROOT" > "$nested"
  chmod +x "$nested"
done
# The restore's unrar: the file it checks ("C:\4Lodge\unrar.exe") and the stand-in that the cmd.exe stand-in runs
# for "c:\4Lodge\unrar" (c:/4Lodge/unrar.exe; it extracts the zip the backup utility writes under the .rar name).
cp stubs/launchers/unrar.exe "$RUN/C:\4Lodge\unrar.exe"
cp stubs/launchers/unrar.exe "$RUN/c:/4Lodge/unrar.exe"
for f in stubs/launchers/*; do [ -f "$f" ] && cp "$f" "$RUN/$(basename "$f")" && chmod +x "$RUN/$(basename "$f")"; done
# The letter bodies (banquet letter, reservation letter, registration card), read as StartupPath & "\4LODGE_BANQUET.txt"
# and so on: one file of that literal name beside the program's folder.
for f in 4LODGE_BANQUET.txt 4LODGE.txt 4LODGE_SIGN-IN.txt; do cp "001_LODGE/src/$f" "$RUN\\$f"; done
# The licence agreement (Help > View EULA, the registration form's link): a file of the literal name "C:\4LODGE\4LODGEEULA.txt".
cp 001_LODGE/src/4LODGEEULA.txt "$RUN/C:\\4LODGE\\4LODGEEULA.txt"
# The e-mail templates in the folder the program copies them from (C:\Temp4LODGE\EmailTemplate\): a folder of that literal name.
mkdir -p "$RUN/C:\\Temp4LODGE\\EmailTemplate\\"
cp 001_LODGE/src/EmailTemplate/*.html "$RUN/C:\\Temp4LODGE\\EmailTemplate\\/"
# The installer's DB.Ini: the server and the login of the SQL Server stand-in, the password encrypted with the
# program's own Encryption64 (read back by frmAddGuest, which then writes the DSN itself).
if [ ! -f "$RUN/C:\\4LodgeServer\\DB.Ini" ]; then
  PASS="$(cd "$RUN" && csharp -r:LODGE.exe -e "print(LODGE.Encryption64.encryptString(\"${LODGE_DB_PASS:-Lodge2026}\"))")"
  printf 'Server=(local)\r\nUserName=%s\r\nPassword=%s\r\n' "${LODGE_DB_USER:-sa}" "$PASS" > "$RUN/C:\\4LodgeServer\\DB.Ini"
fi
# The ODBC data source "4pos" that the Account tender and Link Debtor open (modRecordSet.openConnection_Pricing): the
# Pricing database stands for it. No program writes it, so it is seeded in Mono's registry as start-backup.sh seeds ELVERIO.
DSN="$HOME/.mono/registry/CurrentUser/software/odbc/odbc.ini/4pos"
if [ ! -f "$DSN/values.xml" ]; then
  mkdir -p "$DSN"
  printf '<values>\n<value name="Server" type="string">(local)</value>\n<value name="Database" type="string">Pricing</value>\n<value name="UserName" type="string">%s</value>\n<value name="Password" type="string">%s</value>\n</values>\n' \
    "${LODGE_DB_USER:-sa}" "${LODGE_DB_PASS:-Lodge2026}" > "$DSN/values.xml"
fi
# The mail sink stands for the SMTP server the program sends through (App.config SmtpHost/SmtpPort).
if ! (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null; then
  (python3 stubs/mailsink/mailsink.py "$ROOT/run/mail" 2525 >/dev/null 2>&1 &)
fi
cd "$RUN"
if [ -z "${DISPLAY:-}" ]; then exec xvfb-run -a mono LODGE.exe "$@"; else exec mono LODGE.exe "$@"; fi
