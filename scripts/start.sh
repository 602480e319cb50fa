#!/usr/bin/env bash
# Starts the program: MariaDB (created and seeded when new), then the app under Mono.
set -e
top=$(cd "$(dirname "$0")/.." && pwd); cd "$top"
bash scripts/db.sh ensure carebilling
exe=004_UI/src/bin/Debug/net48/App.exe
[ -f "$exe" ] || dotnet build CareBilling.slnx -v q -nologo
export MONO_IOMAP=all FONTCONFIG_FILE="$top/scripts/fonts.conf"
if [ -n "${DISPLAY:-}" ]; then mono "$exe" "$@"; else xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe" "$@"; fi
