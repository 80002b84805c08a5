#!/bin/bash
# Installs what the site needs, builds it, starts PostgreSQL, loads the schema and starts the site
# (fastcgi-mono-server4 behind nginx on 127.0.0.1:8080), output in run/.
#   bash start.sh        leaves the site running and prints the sign-in address
#   bash start.sh test   runs the tests, then stops what it started
#   bash start.sh stop   stops the site and PostgreSQL
set -e
cd "$(dirname "$0")"
root=$PWD

stop() {
    [ -f run/fastcgi.pid ] && kill "$(cat run/fastcgi.pid)" 2>/dev/null || true
    rm -f run/fastcgi.pid
    [ -f run/nginx.pid ] && nginx -p "$root/run" -c "$root/stubs/nginx.conf" -s stop 2>/dev/null || true
    service postgresql stop >/dev/null 2>&1 || true
    dotnet build-server shutdown >/dev/null 2>&1 || true
}

stop
[ "$1" = stop ] && exit 0
[ "$1" = test ] && trap stop EXIT

if ! command -v fastcgi-mono-server4 >/dev/null || ! command -v nginx >/dev/null || [ ! -d /usr/lib/postgresql ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-fastcgi-server4 nginx postgresql > /dev/null
fi
dotnet build src/App.vbproj -nologo -v q

service postgresql start > /dev/null
as_postgres() { su postgres -c "psql -qtAc \"$1\""; }
[ "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'lab'")" = 1 ] || as_postgres "CREATE ROLE lab LOGIN PASSWORD 'lab'"
[ "$(as_postgres "SELECT 1 FROM pg_database WHERE datname = 'lab'")" = 1 ] || as_postgres "CREATE DATABASE lab OWNER lab"
PGPASSWORD=lab PGOPTIONS="-c client_min_messages=warning" psql -h 127.0.0.1 -U lab -d lab -q -f App_Data/schema.sql

mkdir -p run
PATH="$root/stubs:$PATH" nohup fastcgi-mono-server4 /applications=/:"$root" /socket=tcp:127.0.0.1:9000 > run/fastcgi.log 2>&1 &
echo $! > run/fastcgi.pid
nginx -p "$root/run" -c "$root/stubs/nginx.conf"
for i in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/stubs/SignIn.aspx && break
    sleep 2
done

if [ "$1" = test ]; then
    dotnet test tests/Tests.vbproj -nologo
else
    echo "Sign in at http://127.0.0.1:8080/stubs/SignIn.aspx"
fi
