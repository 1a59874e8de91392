#!/usr/bin/env bash
# Builds the solution, loads the schema into the local MariaDB and runs the tests under Mono and Xvfb.
# Ends with "N passed, N failed" and exits non-zero when a test fails.
# PRCJUD_DB (default prcjud) and BUILDTAG let several runs go side by side; extra arguments go to xunit.
set -euo pipefail
cd "$(dirname "$0")/.."
db=${PRCJUD_DB:-prcjud}
bin=bin${BUILDTAG:+.$BUILDTAG}
if ! mysqladmin ping --silent 2>/dev/null; then service mariadb start >/dev/null; fi
mysql -uroot <<SQL
DROP DATABASE IF EXISTS $db;
CREATE DATABASE $db CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'prcjud'@'localhost' IDENTIFIED BY 'prcjud';
CREATE USER IF NOT EXISTS 'prcjud'@'127.0.0.1' IDENTIFIED BY 'prcjud';
GRANT ALL ON $db.* TO 'prcjud'@'localhost';
GRANT ALL ON $db.* TO 'prcjud'@'127.0.0.1';
SQL
for f in src/db/schema.sql src/db/seed.sql; do [ -f "$f" ] && mysql -uroot "$db" < "$f"; done
dotnet build PrcJud.sln -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
dll=tests/PrcJud.Tests/$bin/Debug/net48/PrcJud.Tests.dll
sed -i "s/Database=prcjud;/Database=$db;/" "$dll.config"
out=$(mktemp)
set +e
LANG=pt_BR.UTF-8 MONO_IOMAP=all xvfb-run -a mono "$runner" "$dll" -parallel none -noshadow "$@" 2>&1 | tee "$out"
rc=${PIPESTATUS[0]}
set -e
total=$(grep -oE 'Total: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0)
failed=$(grep -oE 'Failed: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0)
errors=$(grep -oE 'Errors: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0)
skipped=$(grep -oE 'Skipped: [0-9]+' "$out" | tail -1 | grep -oE '[0-9]+' || echo 0)
failed=$((failed + errors))
echo "$((total - failed - skipped)) passed, $failed failed"
[ "$rc" -eq 0 ] && [ "$failed" -eq 0 ] && [ "$total" -gt 0 ]
