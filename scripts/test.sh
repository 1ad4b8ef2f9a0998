#!/usr/bin/env bash
# Builds both programs and runs the tests under Mono. The tests get their own SQL Server stand-in: a MariaDB
# on port 3307 (or LODGE_DB_PORT) with its data under run/test, where they create the program's databases from 001_LODGE/db.
set -euo pipefail
ROOT="$(cd "$(dirname "$0")/.." && pwd)"
cd "$ROOT"
export LODGE_RUN="$ROOT/run/test" LODGE_DB_PORT="${LODGE_DB_PORT:-3307}"
scripts/mariadb.sh start
dotnet build 002_quadaVia/src/quadaVia.vbproj -v q -nologo
dotnet build tests/LODGE.Tests/LODGE.Tests.vbproj -v q -nologo
bash stubs/native/build.sh tests/LODGE.Tests/bin/Debug/net48
if [ -z "${DISPLAY:-}" ]; then X="xvfb-run -a"; else X=""; fi
$X dotnet test tests/LODGE.Tests/LODGE.Tests.vbproj --no-build -v q --logger "console;verbosity=normal"
