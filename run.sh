#!/usr/bin/env bash
# Starts the Uniform Washing List from Vendor page: PostgreSQL with db/schema.sql, fastcgi-mono-server4 on site/
# and nginx in front of it on 127.0.0.1:$PORT. Ctrl+C (or ending this script) stops what it started.
set -euo pipefail
PORT=${PORT:-8080}
FASTCGI_PORT=$((PORT + 1))
ROOT=$(cd "$(dirname "$0")" && pwd)
RUN=$ROOT/.run
# The database's port is the one that the site's connection string names.
PGPORT=$(grep -o 'Port=[0-9]*' "$ROOT/site/web.config" | cut -d= -f2)
export PGPORT PGHOST=127.0.0.1

missing=()
for pkg in mono-complete mono-fastcgi-server4 nginx-light postgresql; do
    dpkg -s "$pkg" >/dev/null 2>&1 || missing+=("$pkg")
done
if [ ${#missing[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
fi

# The server runs as postgres, so its data stays where that user can reach it.
PGDATA=/tmp/laundry-pgdata-$PGPORT
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)

dotnet build "$ROOT/src/App.vbproj"
dotnet build "$ROOT/stubs/SignIn/SignIn.vbproj"

pids=()
stop() {
    trap - EXIT INT TERM
    [ ${#pids[@]} -gt 0 ] && kill "${pids[@]}" 2>/dev/null || true
    [ -f "$PGDATA/postmaster.pid" ] && su postgres -c "$PGBIN/pg_ctl -D '$PGDATA' -m fast stop" >/dev/null || true
}
trap stop EXIT INT TERM

mkdir -p "$RUN"
if [ ! -f "$PGDATA/PG_VERSION" ]; then
    install -d -o postgres -g postgres "$PGDATA"
    su postgres -c "$PGBIN/initdb -D '$PGDATA' --auth=trust -U postgres" >/dev/null
fi
su postgres -c "$PGBIN/pg_ctl -D '$PGDATA' -o '-p $PGPORT -k /tmp -c listen_addresses=127.0.0.1' -l '$PGDATA/server.log' -w start" >/dev/null
psql -U postgres -tAc "SELECT 1 FROM pg_database WHERE datname = 'laundry'" | grep -q 1 || psql -U postgres -qc "CREATE DATABASE laundry"
psql -U postgres -d laundry -q -v ON_ERROR_STOP=1 -f "$ROOT/db/schema.sql"

fastcgi-mono-server4 /applications=/:"$ROOT/site/" /socket=tcp:127.0.0.1:$FASTCGI_PORT >"$RUN/fastcgi.log" 2>&1 &
pids+=($!)

cat >"$RUN/nginx.conf" <<NGINX
daemon off;
user root;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/nginx-body;
    fastcgi_temp_path $RUN/nginx-fastcgi;
    proxy_temp_path $RUN/nginx-proxy;
    uwsgi_temp_path $RUN/nginx-uwsgi;
    scgi_temp_path $RUN/nginx-scgi;
    include /etc/nginx/mime.types;
    server {
        listen 127.0.0.1:$PORT;
        root $ROOT/site;
        # The stand-in scripts in stubs/ that the browser loads.
        location ~ ^/stubs/[^/]+\.js\$ {
            root $ROOT;
        }
        location / {
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
NGINX
nginx -c "$RUN/nginx.conf" &
pids+=($!)

echo "Open http://127.0.0.1:$PORT/Laundry/UniformWashingVendorList.aspx"
wait -n "${pids[@]}"
