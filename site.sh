#!/bin/bash
# The site's commands: install, test, start (README.md).
set -e
cd "$(dirname "$0")"
ROOT=$PWD
PORT=${PORT:-8080}
[ "$1" = test ] && PORT=${TEST_PORT:-8081}
FCGI_PORT=$((PORT + 1000))
RUN=/tmp/ivparticulate-$PORT

install() {
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-runtime mono-fastcgi-server4 libmono-system-web4.0-cil \
        libmono-system-web-extensions4.0-cil libmono-system-data4.0-cil libmono-system-configuration4.0-cil \
        nginx-light postgresql curl
    npm ci --no-audit --no-fund
}

build() {
    dotnet build src/App.vbproj -nologo -v q
    mkdir -p src/jquery/jquery-ui
    cp node_modules/jquery/dist/jquery.min.js src/jquery/
    cp node_modules/jquery-ui/dist/jquery-ui.min.js src/jquery/jquery-ui/jquery-ui.js
    cp -r node_modules/jquery-ui/dist/themes/base/jquery-ui.min.css node_modules/jquery-ui/dist/themes/base/images src/jquery/jquery-ui/
    cp node_modules/jquery-ui-timepicker-addon/dist/jquery-ui-timepicker-addon.min.* src/jquery/jquery-ui/
}

database() {
    pg_ctlcluster 15 main status >/dev/null || { pg_ctlcluster 15 main start; PG_STARTED=1; }
    local q="psql -v ON_ERROR_STOP=1 -tAc"
    su postgres -c "$q \"SELECT 1 FROM pg_roles WHERE rolname = 'ivparticulate'\"" | grep -q 1 ||
        su postgres -c "$q \"CREATE USER ivparticulate PASSWORD 'ivparticulate'\""
    su postgres -c "$q \"SELECT 1 FROM pg_database WHERE datname = 'ivparticulate'\"" | grep -q 1 ||
        su postgres -c "$q \"CREATE DATABASE ivparticulate OWNER ivparticulate\""
    sql -f src/App_Data/schema.sql
}

sql() {
    PGOPTIONS="-c client_min_messages=warning" PGPASSWORD=ivparticulate psql -h 127.0.0.1 -U ivparticulate -d ivparticulate -q -v ON_ERROR_STOP=1 "$@"
}

serve() {
    mkdir -p "$RUN"
    sed -e "s#RUN/#$RUN/#g" -e "s#SITE#$ROOT/src#" -e "s#FCGIPORT#$FCGI_PORT#" -e "s#PORT#$PORT#" conf/nginx.conf > "$RUN/nginx.conf"
    PATH="$ROOT/stubs:$PATH" fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:$FCGI_PORT \
        > "$RUN/fastcgi.log" 2>&1 &
    nginx -c "$RUN/nginx.conf" &
    for i in $(seq 60); do
        curl -s -o /dev/null "http://127.0.0.1:$PORT/Default.aspx" && return
        sleep 1
    done
    echo "the site did not answer on port $PORT" >&2
    return 1
}

case "$1" in
    install) install ;;
    test)
        build
        database
        sql -f tests/data.sql
        trap 'kill $(jobs -p) 2>/dev/null; [ -z "$PG_STARTED" ] || pg_ctlcluster 15 main stop' EXIT
        serve
        SITE_URL="http://127.0.0.1:$PORT" SITE_DIR="$ROOT/src" dotnet test tests/Site.Tests.vbproj -nologo
        ;;
    start)
        build
        database
        trap 'kill $(jobs -p) 2>/dev/null' EXIT
        serve
        echo "The site is at http://127.0.0.1:$PORT/ (Ctrl+C stops it)"
        wait
        ;;
    *) echo "usage: $0 install|test|start" >&2; exit 2 ;;
esac
