#!/usr/bin/env bash
# scripts/site.sh start: installs what is missing, builds, and serves the site at http://127.0.0.1:8080/
#                        until it is stopped.
# scripts/site.sh test:  the same set-up, then runs the tests in tests/ against the site and stops it.
set -euo pipefail
cd "$(dirname "$0")/.."
root=$(pwd)

setup() {
    local missing=()
    for package in mono-fastcgi-server4 nginx-light postgresql curl; do
        dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
    done
    if [ ${#missing[@]} -gt 0 ]; then
        apt-get update -q
        DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${missing[@]}"
    fi
    (cd src && npm install --no-audit --no-fund)
    dotnet build src/App.vbproj
    service postgresql start
    local sql="psql -v ON_ERROR_STOP=1 -tAc"
    su postgres -c "$sql \"SELECT 1 FROM pg_roles WHERE rolname = 'callshedule'\"" | grep -q 1 ||
        su postgres -c "$sql \"CREATE ROLE callshedule LOGIN PASSWORD 'callshedule'\""
    su postgres -c "$sql \"SELECT 1 FROM pg_database WHERE datname = 'callshedule'\"" | grep -q 1 ||
        su postgres -c "createdb -O callshedule callshedule"
    PGPASSWORD=callshedule psql -h 127.0.0.1 -U callshedule -d callshedule -v ON_ERROR_STOP=1 -q \
        -f src/App_Data/schema.sql -f stubs/masters.sql
}

serve() {
    mkdir -p .run
    fastcgi-mono-server4 /applications=/:"$root"/src/ /socket=tcp:127.0.0.1:9000 &
    nginx -p "$root"/ -c conf/nginx.conf -g 'daemon off;' &
    for _ in $(seq 60); do
        curl -sf -o /dev/null http://127.0.0.1:8080/Login.aspx && return
        sleep 1
    done
    echo "the site did not answer at http://127.0.0.1:8080/" >&2
    return 1
}

stop() {
    kill $(jobs -p) 2>/dev/null || true
    wait 2>/dev/null || true
}

case "${1:-}" in
    start)
        setup
        trap stop EXIT INT TERM
        serve
        echo "Serving http://127.0.0.1:8080/Login.aspx?HoCode=H1 ; Ctrl+C stops it."
        wait
        ;;
    test)
        setup
        trap stop EXIT
        serve
        dotnet test tests/Tests.vbproj
        ;;
    *)
        echo "usage: scripts/site.sh start|test" >&2
        exit 2
        ;;
esac
