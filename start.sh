#!/usr/bin/env bash
# Installs what the page needs, builds it, creates the database with the schema and the sample data,
# and starts PostgreSQL, the FTP server, fastcgi-mono-server4 and nginx on 127.0.0.1. It can be run again.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
BUILD=$ROOT/build

missing=()
for package in mono-complete mono-fastcgi-server4 nginx-light binutils-mingw-w64-x86-64 python3-pyftpdlib postgresql-15 curl; do
    dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${missing[@]}" >/dev/null
fi

dotnet build src/App.vbproj -nologo -v q
mkdir -p site/TV/img "$BUILD/ftp" "$BUILD/nginx"
cp stubs/CallingPage.html site/
cp stubs/TV/img/PatSignature.png site/TV/img/

# PostgreSQL: the database is made anew from the schema and the sample data.
pg_ctlcluster 15 main status >/dev/null 2>&1 || pg_ctlcluster 15 main start
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<'SQL'
SELECT pg_terminate_backend(pid) FROM pg_stat_activity WHERE datname = 'mediware' AND pid <> pg_backend_pid();
DROP DATABASE IF EXISTS mediware;
DROP ROLE IF EXISTS mediware;
CREATE ROLE mediware LOGIN PASSWORD 'mediware';
CREATE DATABASE mediware OWNER mediware;
SQL
PGPASSWORD=mediware psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U mediware mediware -f src/schema.sql -f stubs/sample-data.sql >/dev/null

stop() { [ -f "$1" ] && kill "$(cat "$1")" 2>/dev/null; rm -f "$1"; sleep 1; }

# FTP server for the signatures; its address is a setting in the data (HOSPITALSETTINGS).
stop "$BUILD/ftp.pid" || true
setsid nohup /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -u ftpuser -P ftppass -d "$BUILD/ftp" >"$BUILD/ftp.log" 2>&1 &
echo $! >"$BUILD/ftp.pid"

stop "$BUILD/mono.pid" || true
setsid nohup fastcgi-mono-server4 /applications=/:"$ROOT/site" /socket=tcp:127.0.0.1:9000 >"$BUILD/mono.log" 2>&1 &
echo $! >"$BUILD/mono.pid"

nginx -p "$BUILD/nginx/" -c "$ROOT/conf/nginx.conf" -s stop 2>/dev/null || true
sleep 1
nginx -p "$BUILD/nginx/" -c "$ROOT/conf/nginx.conf"

for _ in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx && break
    sleep 2
done
curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx

cat <<TEXT
The site is up:
  sign-in (stand-in): http://127.0.0.1:8080/Login.aspx
  calling page:       http://127.0.0.1:8080/CallingPage.html
  the page:           http://127.0.0.1:8080/PF/FeedBackEntryBypatient.aspx?pt_no=PT0001&ipNo=IP0001&formSlNo=1&fbSlNo=FB1001&fbDate=15/12/2026
TEXT
