#!/usr/bin/env bash
# Stops what scripts/start.sh started (RUN_DIR as there).
root=$(cd "$(dirname "$0")/.." && pwd)
run=${RUN_DIR:-$root/.run}
[ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -s stop
for pid in "$run/fastcgi.pid" "$run/mysql.pid"; do
    [ -f "$pid" ] && kill "$(cat "$pid")" 2>/dev/null
    rm -f "$pid"
done
sleep 1
