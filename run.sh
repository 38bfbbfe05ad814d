#!/usr/bin/env bash
# The Vitals page: ./run.sh start | stop | test (see README.md).
set -euo pipefail
cd "$(dirname "$0")"
logs=host/logs

build() {
    dotnet build src/App.vbproj -nologo -v quiet
}

database() {
    pg_ctlcluster 15 main start >/dev/null 2>&1 || true
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'emr'\"" | grep -q 1 ||
        su postgres -c "psql -qc \"CREATE ROLE emr LOGIN PASSWORD 'emr'\""
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'emr'\"" | grep -q 1 ||
        su postgres -c "psql -qc 'CREATE DATABASE emr OWNER emr'"
    PGPASSWORD=emr PGOPTIONS=--client-min-messages=warning psql -h 127.0.0.1 -U emr -d emr -q -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql
}

start() {
    build
    database
    stop
    mkdir -p "$logs"
    nohup fastcgi-mono-server4 --applications=/:"$PWD/src" --socket=tcp:127.0.0.1:9000 >"$logs/fastcgi.log" 2>&1 &
    echo $! >"$logs/fastcgi.pid"
    nginx -p "$PWD/host/" -c nginx.conf
    for _ in $(seq 60); do
        curl -fso /dev/null http://127.0.0.1:8080/SignIn.aspx && { echo "Serving http://127.0.0.1:8080/EMR/Vitals.aspx"; return; }
        sleep 1
    done
    echo "The site did not answer; see $logs/" >&2
    exit 1
}

stop() {
    [ -f "$logs/nginx.pid" ] && nginx -p "$PWD/host/" -c nginx.conf -s quit 2>/dev/null || true
    [ -f "$logs/fastcgi.pid" ] && kill "$(cat "$logs/fastcgi.pid")" 2>/dev/null || true
    rm -f "$logs/fastcgi.pid"
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test)
        start
        trap stop EXIT
        mkdir -p "$logs"
        dotnet test tests/Vitals.Tests.vbproj -nologo | tee "$logs/test.log"
        sed -n 's/.*Failed: *\([0-9]*\), Passed: *\([0-9]*\).*/\2 passed, \1 failed/p' "$logs/test.log"
        ;;
    *) echo "usage: $0 start|stop|test" >&2; exit 2 ;;
esac
