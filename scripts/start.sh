#!/bin/bash
# Builds the project, loads a fresh database and serves the page through nginx and fastcgi-mono-server4.
set -euo pipefail
cd "$(dirname "$0")/.."
root=$(pwd)
run="$root/.run"
mkdir -p "$run"

dotnet build --nologo -v q

pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start
runuser -u postgres -- psql -q -v ON_ERROR_STOP=1 <<'SQL'
DROP DATABASE IF EXISTS radiology WITH (FORCE);
DROP ROLE IF EXISTS radiology;
CREATE ROLE radiology LOGIN PASSWORD 'radiology';
CREATE DATABASE radiology OWNER radiology;
SQL
PGPASSWORD=radiology psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U radiology -d radiology -f src/App_Data/Radiology.sql

bash scripts/stop.sh
cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:8080;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
nohup fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:9000 > "$run/fastcgi.log" 2>&1 &
echo $! > "$run/fastcgi.pid"
nginx -c "$run/nginx.conf" -e "$run/nginx-error.log"

url=http://127.0.0.1:8080/Radiology/RadiologyReportReturn.aspx
for i in $(seq 60); do
    curl -sf -o /dev/null "$url" && break
    sleep 1
done
echo "$url"
