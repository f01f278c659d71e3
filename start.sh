#!/usr/bin/env bash
# Builds and starts the program on http://127.0.0.1:PORT/ (PORT: first argument, else $PORT, else
# 8080): fastcgi-mono-server4 serves src/ behind nginx. Runs until Ctrl-C or `bash start.sh stop`.
set -euo pipefail
cd "$(dirname "$0")"
run=$PWD/.run
if [ "${1:-}" = stop ]; then
    kill "$(cat "$run/start.pid")"
    exit 0
fi
port=${1:-${PORT:-8080}}
dotnet build src -nologo -v q
[ -d src/node_modules/jquery ] || npm ci --prefix src
mkdir -p "$run"
sed -e "s|@RUN@|$run|g; s|@PORT@|$port|; s|@FASTCGI_PORT@|$((port + 1))|; s|@WEBROOT@|$PWD/src|" nginx.conf > "$run/nginx.conf"
echo $$ > "$run/start.pid"
fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:$((port + 1)) &
mono_pid=$!
nginx -c "$run/nginx.conf" &
nginx_pid=$!
trap 'kill $nginx_pid $mono_pid 2>/dev/null; wait; rm -f "$run/start.pid"' EXIT
trap 'exit 0' INT TERM
echo "Serving http://127.0.0.1:$port/DisplayOrders.aspx"
wait -n
