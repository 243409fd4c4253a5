#!/bin/bash
# Stops the web host that start.sh started.
run="$(cd "$(dirname "$0")/.." && pwd)/.run"
[ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -e "$run/nginx-error.log" -s stop 2>/dev/null
[ -f "$run/fastcgi.pid" ] && kill "$(cat "$run/fastcgi.pid")" 2>/dev/null
rm -f "$run/nginx.pid" "$run/fastcgi.pid"
exit 0
