#!/bin/bash
# ./run.sh start: installs what is needed, builds, creates the database and serves the page until stopped.
# ./run.sh test: the same, then runs the tests against the served page and stops.
set -e
cd "$(dirname "$0")"
PACKAGES="mono-runtime mono-fastcgi-server4 nginx-light libmono-sqlite4.0-cil sqlite3 curl"
dpkg -s $PACKAGES >/dev/null 2>&1 || { apt-get update && apt-get install -y --no-install-recommends $PACKAGES; }
dotnet build src/App.vbproj -nologo -v q
[ "$1" = test ] && dotnet build tests/Tests.vbproj -nologo -v q && rm -f src/App_Data/audit.db
[ -e src/App_Data/audit.db ] || sqlite3 src/App_Data/audit.db < src/App_Data/schema.sql
fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > host/fastcgi.log 2>&1 &
nginx -c "$PWD/host/nginx.conf" -p "$PWD/host/" &
trap 'kill $(jobs -p) 2>/dev/null' EXIT
URL=http://127.0.0.1:8080/admin/auditing/default.aspx
for i in $(seq 60); do curl -sf -o /dev/null "$URL" && break; sleep 1; done
if [ "$1" = test ]; then mono tests/bin/Tests.exe "$URL" src/App_Data/audit.db; else echo "Serving $URL"; wait; fi
