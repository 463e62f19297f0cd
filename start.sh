#!/usr/bin/env bash
# Builds the site and serves it on 127.0.0.1: nginx on PORT (8080) passes every request to
# fastcgi-mono-server4 on PORT + 1. Creates the database from src/App_Data/*.sql when it is missing.
# Running it again restarts the site; "./start.sh stop" stops it.
# test.sh serves a copy of the site through it, with WEB_ROOT and RUN_DIR set and the build done.
set -euo pipefail
cd "$(dirname "$0")"
PORT=${PORT:-8080}
WEB_ROOT=${WEB_ROOT:-$PWD/src}
RUN_DIR=${RUN_DIR:-$PWD/.run}

mkdir -p "$RUN_DIR"
for pidfile in "$RUN_DIR"/*.pid; do
    [ -f "$pidfile" ] || continue
    pid=$(cat "$pidfile")
    rm -f "$pidfile"
    kill "$pid" 2>/dev/null || true
    for _ in $(seq 50); do
        kill -0 "$pid" 2>/dev/null && [[ "$(ps -o stat= -p "$pid")" != Z* ]] || break
        sleep 0.1
    done
done
[ "${1:-}" != stop ] || exit 0

[ -n "${SKIP_BUILD:-}" ] || ./build.sh
[ -f "$WEB_ROOT/App_Data/passwords.db" ] || cat src/App_Data/schema.sql src/App_Data/seed.sql | sqlite3 "$WEB_ROOT/App_Data/passwords.db"

setsid fastcgi-mono-server4 /applications=/:"$WEB_ROOT" /socket=tcp:127.0.0.1:$((PORT + 1)) > "$RUN_DIR/mono.log" 2>&1 < /dev/null &
echo $! > "$RUN_DIR/mono.pid"

mkdir -p "$RUN_DIR/nginx"
cat > "$RUN_DIR/nginx.conf" <<CONF
daemon off;
pid $RUN_DIR/nginx/nginx.pid;
error_log $RUN_DIR/nginx-error.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:$PORT;
        root $WEB_ROOT;
        # As an ASP.NET host does, never serve the database or the build
        location ~ ^/(App_Data|bin|obj)/ { return 404; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$((PORT + 1));
        }
    }
}
CONF
setsid nginx -p "$RUN_DIR/nginx" -c "$RUN_DIR/nginx.conf" > /dev/null 2>&1 < /dev/null &
echo $! > "$RUN_DIR/nginx.pid"

url="http://127.0.0.1:$PORT/passwords/shared/addplwizardprivate.aspx"
for _ in $(seq 60); do
    [ "$(curl -s -o /dev/null -w '%{http_code}' "$url")" = 502 ] || break
    sleep 1
done
echo "$url"
