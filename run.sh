#!/usr/bin/env bash
# bash run.sh start: builds the site and starts it on 127.0.0.1 (PostgreSQL with the schema, the
# Mono FastCGI server for src/, nginx in front). bash run.sh test: starts it and runs the tests.
# Settings: PORT (nginx, 8080); the database port is the one in src/web.config's connection string.
set -euo pipefail
cd "$(dirname "$0")"
top=$PWD
PORT=${PORT:-8080}
export PORT
pgbin=/usr/lib/postgresql/15/bin
pgdata=${PGDATA:-/tmp/emergency-access-pgdata}
pgport=$(sed -n 's/.*Port=\([0-9]*\).*/\1/p' src/web.config)
mkdir -p .run src/App_JScript
touch .run/htpasswd

npm install --no-audit --no-fund --silent
cp node_modules/jquery/dist/jquery.min.js src/App_JScript/jquery-1.12.4.min.js
dotnet build src/App.vbproj -nologo -v q

if [ ! -d "$pgdata" ]; then
  install -d -o postgres "$pgdata"
  runuser -u postgres -- "$pgbin/initdb" -D "$pgdata" -A trust -U postgres >/dev/null
fi
if ! runuser -u postgres -- "$pgbin/pg_ctl" -D "$pgdata" status >/dev/null; then
  runuser -u postgres -- "$pgbin/pg_ctl" -D "$pgdata" -w -l "$pgdata/log" \
    -o "-p $pgport -k /tmp -c listen_addresses=127.0.0.1" start >/dev/null
fi
psql="psql -q -h 127.0.0.1 -p $pgport -U postgres"
if [ -z "$($psql -tAc "SELECT 1 FROM pg_database WHERE datname = 'passwordstate'")" ]; then
  $psql -c "CREATE DATABASE passwordstate"
  $psql -d passwordstate -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql
fi

[ -f .run/fastcgi.pid ] && kill "$(cat .run/fastcgi.pid)" 2>/dev/null || true
[ -f .run/nginx.pid ] && kill "$(cat .run/nginx.pid)" 2>/dev/null || true
sleep 1
rm -f .run/fastcgi.sock
nohup fastcgi-mono-server4 /applications=/:"$top/src" /socket=unix:"$top/.run/fastcgi.sock" \
  >.run/fastcgi.log 2>&1 &
echo $! >.run/fastcgi.pid
sed "s/@PORT@/$PORT/" stubs/nginx.conf >.run/nginx.conf
nginx -p "$top/" -c .run/nginx.conf
for _ in $(seq 60); do [ -S .run/fastcgi.sock ] && break; sleep 1; done
echo "site: http://127.0.0.1:$PORT/admin/emergencyaccess/print.aspx"

if [ "${1:-}" = test ]; then
  dotnet test tests -nologo
fi
