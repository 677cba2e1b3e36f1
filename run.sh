#!/bin/bash
# CRMREPORT: install what is missing, build, start and test the site (README).
#   ./run.sh serve   install, build, start PostgreSQL, the stand-ins, the ASP.NET server and nginx;
#                    the site is at http://127.0.0.1:$WEB_PORT/LOGIN.aspx (Ctrl-C stops it all)
#   ./run.sh start   the same, left running in the background
#   ./run.sh stop    stops what start left running
#   ./run.sh test    start, run the tests, stop
set -e
ROOT="$(cd "$(dirname "$0")" && pwd)"
SRC="$ROOT/src"
RUN="$ROOT/.run"
PGDATA="$ROOT/.pgdata"
PG_PORT=5433                      # as in src/web.config
WEB_PORT="${WEB_PORT:-8080}"
FCGI_PORT="${FCGI_PORT:-9000}"
PGBIN=/usr/lib/postgresql/15/bin
export MONO_IOMAP=all

install() {
    if ! command -v mono >/dev/null || ! command -v fastcgi-mono-server4 >/dev/null \
        || ! command -v nginx >/dev/null || [ ! -x "$PGBIN/pg_ctl" ]; then
        apt-get update -q
        DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-complete mono-fastcgi-server4 nginx-light postgresql
    fi
}

build() {
    dotnet build "$SRC/CRMREPORT.vbproj" -nologo -v q
    for stub in "$ROOT"/stubs/*/*Server.vbproj; do
        [ -e "$stub" ] && dotnet build "$stub" -nologo -v q -o "$RUN/$(basename "$stub" .vbproj)"
    done
    return 0
}

db_up() { psql -h 127.0.0.1 -p $PG_PORT -U postgres -Atc "select 1" >/dev/null 2>&1; }

start_db() {
    if db_up; then :; else start_own_db; fi
    if ! psql -h 127.0.0.1 -p $PG_PORT -U postgres -Atc "select 1 from pg_database where datname='crmreport'" | grep -q 1; then
        psql -h 127.0.0.1 -p $PG_PORT -U postgres -qc "create database crmreport"
        psql -h 127.0.0.1 -p $PG_PORT -U postgres -d crmreport -q -v ON_ERROR_STOP=1 -f "$SRC/App_Data/schema.sql"
    fi
}

# PostgreSQL in this checkout's own data folder; stop stops it again.
start_own_db() {
    if [ ! -d "$PGDATA" ]; then
        mkdir -p "$PGDATA" && chown postgres "$PGDATA"
        su postgres -c "$PGBIN/initdb -D '$PGDATA' -U postgres --auth=trust" >/dev/null
    fi
    chown -R postgres "$PGDATA"
    if ! su postgres -c "$PGBIN/pg_ctl -D '$PGDATA' status" >/dev/null 2>&1; then
        su postgres -c "$PGBIN/pg_ctl -D '$PGDATA' -l '$PGDATA/log' -w start -o \"-p $PG_PORT -k /tmp -c listen_addresses=127.0.0.1\"" >/dev/null
    fi
    touch "$RUN/own-db"
}

start() {
    install
    mkdir -p "$RUN"
    build
    start_db
    for server in "$RUN"/*Server/*Server.dll; do
        [ -e "$server" ] || continue
        nohup dotnet "$server" "$SRC/web.config" >"$RUN/$(basename "$server" .dll).log" 2>&1 &
        echo $! >>"$RUN/pids"
    done
    PATH="$ROOT/stubs:$PATH" nohup fastcgi-mono-server4 /applications=/:"$SRC" /socket=tcp:127.0.0.1:$FCGI_PORT \
        >"$RUN/fastcgi.log" 2>&1 &
    echo $! >>"$RUN/pids"
    mkdir -p "$RUN/nginx"
    cat >"$RUN/nginx.conf" <<CONF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/nginx/body;
    fastcgi_temp_path $RUN/nginx/fastcgi;
    proxy_temp_path $RUN/nginx/proxy;
    uwsgi_temp_path $RUN/nginx/uwsgi;
    scgi_temp_path $RUN/nginx/scgi;
    client_max_body_size 20m;
    server {
        listen 127.0.0.1:$WEB_PORT;
        location / {
            root $SRC;
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF
    nginx -c "$RUN/nginx.conf"
    for i in $(seq 1 120); do
        if curl -s -o /dev/null -m 60 -w '%{http_code}' "http://127.0.0.1:$WEB_PORT/LOGIN.aspx" | grep -q 200; then
            echo "CRMREPORT is at http://127.0.0.1:$WEB_PORT/LOGIN.aspx"
            return 0
        fi
        sleep 1
    done
    echo "the site did not answer; see $RUN/fastcgi.log" >&2
    return 1
}

stop() {
    [ -f "$RUN/nginx.pid" ] && nginx -c "$RUN/nginx.conf" -s stop 2>/dev/null || true
    if [ -f "$RUN/pids" ]; then
        for pid in $(cat "$RUN/pids"); do pkill -P "$pid" 2>/dev/null || true; kill "$pid" 2>/dev/null || true; done
        rm -f "$RUN/pids"
    fi
    [ -f "$RUN/own-db" ] && rm "$RUN/own-db" && su postgres -c "$PGBIN/pg_ctl -D '$PGDATA' -m fast stop" >/dev/null 2>&1 || true
}

case "$1" in
    serve) trap stop EXIT INT TERM; start; echo "Ctrl-C stops it"; while sleep 3600; do :; done ;;
    start) start ;;
    stop) stop ;;
    test)
        trap stop EXIT
        start
        CRM_URL="http://127.0.0.1:$WEB_PORT/" dotnet test "$ROOT/tests/CRMREPORT.Tests.vbproj" -nologo ;;
    *) echo "usage: $0 serve|start|stop|test" >&2; exit 2 ;;
esac
