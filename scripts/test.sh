#!/usr/bin/env bash
# Builds everything and runs the tests against a private MariaDB (started here, stopped afterwards).
set -u
top=$(cd "$(dirname "$0")/.." && pwd); cd "$top"
running=$(bash scripts/db.sh status 2>/dev/null)
db=${TEST_DB:-carebilling_test}
bash scripts/db.sh reset "$db" >/dev/null || { echo "database start failed"; exit 1; }
[ "$running" = up ] || trap 'bash scripts/db.sh stop' EXIT
dotnet build CareBilling.slnx -v q -nologo 2>&1 | grep -E ' error |Build succeeded|Warn|Error' | sort -u | tail -40
dotnet build tests/Tests.vbproj -v q -nologo 2>&1 | grep -E ' error |Build succeeded' | sort -u | tail -40
out=tests/bin${BUILDTAG:+-$BUILDTAG}/Debug/net48
[ -f "$out/Tests.dll" ] || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48 /opt/nuget/packages/xunit.runner.console/2.9.3/tools/net48 2>/dev/null | head -1)
export CAREBILLING_CONNECTION="Server=127.0.0.1;Port=${DB_PORT:-3307};Database=$db;User ID=care;Password=care;CharacterSet=utf8mb4"
export MONO_IOMAP=all
log=$(mktemp)
cp "$runner"/xunit.* "$out/"   # the runner beside the tests: Application.StartupPath then holds Report\
timeout 1800 xvfb-run -a mono "$out/xunit.console.exe" "$out/Tests.dll" -noshadow -parallel none "$@" 2>&1 | tee "$log"
sum=$(grep -E 'Total: [0-9]+' "$log" | tail -1)
total=$(echo "$sum" | sed -E 's/.*Total: ([0-9]+).*/\1/'); failed=$(echo "$sum" | sed -E 's/.*Failed: ([0-9]+).*/\1/'); errors=$(echo "$sum" | sed -E 's/.*Errors: ([0-9]+).*/\1/'); skipped=$(echo "$sum" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
[ -n "$sum" ] || { total=1; failed=1; errors=0; skipped=0; }
failed=$((failed + errors)); passed=$((total - failed - skipped))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
