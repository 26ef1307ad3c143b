#!/usr/bin/env bash
# Installs what is missing, builds, serves a copy of the site with its own database and ports
# (http://127.0.0.1:8090/, PostgreSQL on 54330), and runs the server tests (xunit) and the script tests (node).
. "$(dirname "$0")/tools/site.sh"
RUN=/tmp/sclero-test
install_and_build || exit 1
stop_site "$RUN"
rm -rf "$RUN" && mkdir -p "$RUN"
cp -r "$ROOT/src" "$RUN/site"
sed -i 's/Port=54320;/Port=54330;/' "$RUN/site/web.config"
start_db "$RUN" 54330 && start_web "$RUN/site" "$RUN" 9010 8090 || { stop_site "$RUN"; exit 1; }
export SCLERO_URL=http://127.0.0.1:8090 SCLERO_PGPORT=54330
dotnet test "$ROOT/tests/ScleroTests.vbproj" -nologo 2>&1 | tee "$RUN/xunit.log"
server=${PIPESTATUS[0]}
node --test "$ROOT/tests/js/" 2>&1 | tee "$RUN/node.log"
script=${PIPESTATUS[0]}
stop_site "$RUN"
passed=$(( $(grep -oP 'Passed:\s+\K\d+' "$RUN/xunit.log" || echo 0) + $(grep -oP '^# pass \K\d+' "$RUN/node.log" || echo 0) ))
failed=$(( $(grep -oP 'Failed:\s+\K\d+' "$RUN/xunit.log" || echo 0) + $(grep -oP '^# fail \K\d+' "$RUN/node.log" || echo 0) ))
echo "$passed passed, $failed failed"
[ "$server" -eq 0 ] && [ "$script" -eq 0 ] && [ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
