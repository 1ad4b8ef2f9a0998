#!/usr/bin/env bash
# Installs Debian's packages the programs need (Mono with Windows Forms, libgdiplus, Xvfb, MariaDB), if missing.
set -euo pipefail
PKGS="mono-devel mono-csharp-shell libmono-system-windows-forms4.0-cil libmono-system-management4.0-cil libmono-system-servicemodel4.0a-cil libmono-system-web4.0-cil libgdiplus xvfb xauth mariadb-server mariadb-client"
MISSING=""
for p in $PKGS; do dpkg -s "$p" >/dev/null 2>&1 || MISSING="$MISSING $p"; done
if [ -n "$MISSING" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $MISSING
fi
