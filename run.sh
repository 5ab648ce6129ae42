#!/usr/bin/env bash
# Builds and serves the quotation list: PostgreSQL with the schema, the site under Mono's FastCGI server, nginx in front.
#   ./run.sh start   build, start everything and print the URL to open
#   ./run.sh test    build, start, run the tests, stop
#   ./run.sh stop
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
run=$root/.run
port=${PORT:-8080}
db_port=55432
fcgi_port=9000
url=http://127.0.0.1:$port/PharmacyStore/ManufAndSupplierWiseQuotationList.aspx
pg_bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)

build() {
    (cd site && npm ci --no-audit --no-fund)
    dotnet build src/App.vbproj
    dotnet build stubs/Stubs.vbproj
}

stop() {
    [ -f "$run/nginx.pid" ] && nginx -p "$run" -c "$run/nginx.conf" -s stop 2>/dev/null || true
    [ -f "$run/mono.pid" ] && kill "$(cat "$run/mono.pid")" 2>/dev/null || true
    rm -f "$run/mono.pid"
    [ -f "$run/pg/postmaster.pid" ] && runuser -u postgres -- "$pg_bin/pg_ctl" -D "$run/pg" -m fast stop || true
}

start() {
    stop
    mkdir -p "$run"
    if [ ! -d "$run/pg" ]; then
        install -d -o postgres "$run/pg"
        runuser -u postgres -- "$pg_bin/initdb" -A trust -U postgres -D "$run/pg" >/dev/null
        fresh=1
    fi
    runuser -u postgres -- "$pg_bin/pg_ctl" -D "$run/pg" -l "$run/pg/server.log" -w \
        -o "-p $db_port -k /tmp -c listen_addresses=127.0.0.1" start >/dev/null
    if [ -n "${fresh:-}" ]; then
        psql -h 127.0.0.1 -p $db_port -U postgres -q -c "CREATE DATABASE pharmacystore"
        psql -h 127.0.0.1 -p $db_port -U postgres -d pharmacystore -q -v ON_ERROR_STOP=1 -f db/schema.sql
    fi
    fastcgi-mono-server4 --applications=/:"$root/site" --socket=tcp:127.0.0.1:$fcgi_port >"$run/mono.log" 2>&1 &
    echo $! >"$run/mono.pid"
    cat >"$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:$port;
        root $root/site;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$fcgi_port;
        }
    }
}
CONF
    nginx -p "$run" -c "$run/nginx.conf"
    for _ in $(seq 60); do
        curl -s -o /dev/null -m 30 "http://127.0.0.1:$port/Login.aspx" && break
        sleep 1
    done
    echo "Open $url"
}

case "${1:-}" in
    start) build; start ;;
    stop) stop ;;
    test)
        build
        start
        trap stop EXIT
        SITE_URL="http://127.0.0.1:$port" DB_CONNECTION="Host=127.0.0.1;Port=$db_port;Database=pharmacystore;Username=postgres" \
            LOG_FILE="$root/site/App_Data/Error.log" dotnet test tests/Tests.vbproj ;;
    *) echo "usage: $0 start|test|stop" >&2; exit 2 ;;
esac
