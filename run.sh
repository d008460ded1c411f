#!/usr/bin/env bash
# Starts the page: builds when needed, makes the database when it is missing, then serves src/ through
# fastcgi-mono-server4 behind nginx on 127.0.0.1:${PORT:-8080}
# (fastcgi on ${FASTCGI_PORT:-PORT+1}). Ctrl+C (or SIGTERM) stops both.
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)
port=${PORT:-8080}
rundir=${RUNDIR:-$root/.run}
mkdir -p "$rundir"
[ -d node_modules ] || npm ci
if [ ! -f src/bin/App.dll ] || [ ! -f src/bin/Login.dll ] || [ ! -f src/Scripts/jquery.min.js ] || [ -n "$(find src stubs -newer src/bin/App.dll \( -name '*.vb' -o -name '*.vbproj' -o -name '*.aspx.txt' \) -not -path '*/obj/*' | head -1)" ]; then
    dotnet build src/App.vbproj
    dotnet build stubs/Login/Login.vbproj
fi
if [ ! -f src/App_Data/dialysis.db ]; then
    cat src/App_Data/schema.sql stubs/sample-data.sql | sqlite3 src/App_Data/dialysis.db
fi
socket=127.0.0.1:${FASTCGI_PORT:-$((port + 1))}
sed -e "s#PORT#$port#; s#SOCKET#$socket#; s#WEBROOT#$root/src#; s#RUNDIR#$rundir#g" nginx.conf > "$rundir/nginx.conf"
fastcgi-mono-server4 --applications=/:"$root/src" --socket=tcp:"$socket" &
fcgi=$!
nginx -c "$rundir/nginx.conf" &
web=$!
trap 'kill $fcgi $web 2>/dev/null' EXIT INT TERM
echo "Serving http://127.0.0.1:$port/Dialysis/HemoDialysisFlowSheet.aspx?VisitNo=101"
wait
