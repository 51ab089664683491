#!/usr/bin/env bash
# Builds and runs the Common Transaction Search page on this machine (Debian), all on 127.0.0.1:
#   bash run.sh start   installs what it needs, builds, starts PostgreSQL (port 5480), the host
#                       (fastcgi-mono-server4 on 9480 behind nginx on 8480) and prints the page's URL
#   bash run.sh test    the same on a new, empty database, then runs the tests and stops again
#   bash run.sh stop    stops what start or test started
# What they keep (database, logs) is in .run/site, or .run/test for the tests.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
url=http://127.0.0.1:8480/PharmacyStore/CommonGRNSearch.aspx
export PATH=$(ls -d /usr/lib/postgresql/*/bin | tail -1):$PATH

install() {
    local missing=""
    for package in mono-devel libmono-system-web4.0-cil libmono-system-web-extensions4.0-cil mono-fastcgi-server4 nginx-light postgresql; do
        dpkg -s $package >/dev/null 2>&1 || missing="$missing $package"
    done
    if [ -n "$missing" ]; then
        apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
    fi
    (cd src && npm install --no-audit --no-fund --silent)
    dotnet build src/App.vbproj -nologo -v q
}

as_postgres() {
    if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi
}

stop() {
    local folder
    for folder in "$root"/.run/*/; do
        [ -f "$folder/nginx.pid" ] && nginx -c "$folder/nginx.conf" -s stop 2>/dev/null || true
        [ -f "$folder/mono.pid" ] && kill "$(cat "$folder/mono.pid")" 2>/dev/null || true
        rm -f "$folder/mono.pid"
        [ -f "$folder/pg/postmaster.pid" ] && as_postgres pg_ctl -D "$folder/pg" -m fast -w stop >/dev/null || true
    done
}

start() {   # $1: the state folder
    local state=$1
    stop
    mkdir -p "$state"
    if [ ! -d "$state/pg" ]; then
        mkdir "$state/pg"
        [ "$(id -u)" = 0 ] && chown postgres "$state/pg"
        as_postgres initdb -D "$state/pg" -U pharmacystore --auth=trust -E UTF8 >/dev/null
        as_postgres pg_ctl -D "$state/pg" -o "-p 5480 -k '$state/pg' -c listen_addresses=127.0.0.1" -l "$state/pg/log" -w start >/dev/null
        createdb -h 127.0.0.1 -p 5480 -U pharmacystore pharmacystore
        psql -q -h 127.0.0.1 -p 5480 -U pharmacystore -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql pharmacystore
    else
        as_postgres pg_ctl -D "$state/pg" -o "-p 5480 -k '$state/pg' -c listen_addresses=127.0.0.1" -l "$state/pg/log" -w start >/dev/null
    fi
    rm -f src/App_Data/error.log
    nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9480 >"$state/mono.log" 2>&1 &
    echo $! >"$state/mono.pid"
    sed "s|@STATE@|$state|g; s|@SITE@|$root/src|g" >"$state/nginx.conf" <<'EOF'
pid @STATE@/nginx.pid;
error_log @STATE@/nginx.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_buffer_size 1m;
    client_body_temp_path @STATE@/nginx-body;
    fastcgi_temp_path @STATE@/nginx-fastcgi;
    proxy_temp_path @STATE@/nginx-proxy;
    uwsgi_temp_path @STATE@/nginx-uwsgi;
    scgi_temp_path @STATE@/nginx-scgi;
    server {
        listen 127.0.0.1:8480;
        root @SITE@;
        location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css {
            alias @SITE@/node_modules/jquery-ui-themes/themes/cupertino/jquery-ui.css;
        }
        location /jqueryui/css/cupertino/ {
            alias @SITE@/node_modules/jquery-ui-themes/themes/cupertino/;
        }
        location / {
            fastcgi_pass 127.0.0.1:9480;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME $document_root$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
EOF
    nginx -c "$state/nginx.conf"
    for attempt in $(seq 60); do
        curl -sf -o /dev/null "http://127.0.0.1:8480/Login.aspx" && return 0
        sleep 1
    done
    echo "run.sh: the host did not answer; see $state/mono.log" >&2
    return 1
}

case "${1:-}" in
    start)
        install
        start "$root/.run/site"
        echo "Sign in at http://127.0.0.1:8480/Login.aspx, then: $url"
        ;;
    test)
        install
        dotnet build tests/Tests.vbproj -nologo -v q
        rm -rf "$root/.run/test"
        start "$root/.run/test"
        trap stop EXIT
        mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Tests.dll
        ;;
    stop)
        stop
        ;;
    *)
        echo "usage: bash run.sh start|test|stop" >&2
        exit 2
        ;;
esac
