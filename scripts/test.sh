#!/usr/bin/env bash
# Builds both programs and runs the tests under Mono. The tests get their own SQL Server stand-in: a MariaDB
# on port 3307 (or LODGE_DB_PORT) with its data under run/test, where they create the program's databases from 001_LODGE/db.
# They get a Mono registry of their own (HOME and MONO_REGISTRY_PATH under run/test, made afresh each run) and a mail
# sink port of their own (LODGE_SMTP_PORT), so that nothing a start of the program leaves changes a result.
set -euo pipefail
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
export LODGE_RUN="$ROOT/run/test" LODGE_DB_PORT="${LODGE_DB_PORT:-3307}" LODGE_SMTP_PORT="${LODGE_SMTP_PORT:-2535}"
scripts/mariadb.sh start
dotnet build 002_quadaVia/src/quadaVia.vbproj -v q -nologo
dotnet build tests/LODGE.Tests/LODGE.Tests.vbproj -v q -nologo
bash stubs/native/build.sh tests/LODGE.Tests/bin/Debug/net48
# The program's SmtpPort setting, in the tests' own copy of its config: the tests' mail sink port.
sed -i "s/\"SmtpPort\" value=\"[0-9]*\"/\"SmtpPort\" value=\"$LODGE_SMTP_PORT\"/" tests/LODGE.Tests/bin/Debug/net48/LODGE.Tests.dll.config
rm -rf "$LODGE_RUN/home" "$LODGE_RUN/registry"
mkdir -p "$LODGE_RUN/home" "$LODGE_RUN/registry"
if [ -z "${DISPLAY:-}" ]; then X="xvfb-run -a"; else X=""; fi
# A test host that dies in native code (Mono's libgdiplus) leaves the run waiting: it ends after 30 minutes.
NUGET_PACKAGES="${NUGET_PACKAGES:-$HOME/.nuget/packages}" DOTNET_CLI_HOME="$HOME" HOME="$LODGE_RUN/home" MONO_REGISTRY_PATH="$LODGE_RUN/registry" \
  timeout -k 30 1800 $X dotnet test tests/LODGE.Tests/LODGE.Tests.vbproj --no-build -v q --logger "console;verbosity=normal" "$@"
