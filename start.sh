#!/usr/bin/env bash
# Starts what the page needs: PostgreSQL with its database and schema, the build,
# fastcgi-mono-server4 and nginx on 127.0.0.1. Prints the page's address.
set -e
cd "$(dirname "$0")"
pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start
su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'cas'\"" | grep -q 1 ||
  su postgres -c "psql -qc \"CREATE ROLE cas LOGIN PASSWORD 'cas'\" && createdb -O cas cas"
PGPASSWORD=cas PGOPTIONS='-c client_min_messages=warning' psql -q -h 127.0.0.1 -U cas -d cas -f db/schema.sql
dotnet build -v q src/App.vbproj
dotnet build -v q stubs/Stubs.vbproj
pkill -f fastcgi-mono-server4 || true
[ -f .nginx/nginx.pid ] && nginx -p .nginx/ -c ../nginx.conf -s quit && sleep 1
mkdir -p .nginx
setsid fastcgi-mono-server4 /applications=/:"$PWD" /socket=tcp:127.0.0.1:9000 >.nginx/fastcgi.log 2>&1 < /dev/null &
nginx -p .nginx/ -c ../nginx.conf
url=http://127.0.0.1:8080/src/displaysystemhome.aspx
for i in $(seq 60); do curl -fso /dev/null "$url" && break; sleep 2; done
echo "$url"
