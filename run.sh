#!/usr/bin/env bash
# ./run.sh start : installs what is missing, sets up the database, builds and serves http://127.0.0.1:8080/ until stopped.
# ./run.sh test  : the same setup, the site in the background, then the tests; exits with the tests' status.
set -eu
cd "$(dirname "$0")"
root=$(pwd)

setup() {
    local missing=""
    for p in curl mono-devel mono-fastcgi-server4 nginx-light postgresql llvm; do
        dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"
    done
    if [ -n "$missing" ]; then
        apt-get update
        DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
    fi
    # a socket lock left by a server that no longer runs stops the start when its PID now belongs to another process
    pg_isready -q -h 127.0.0.1 || rm -f /var/run/postgresql/.s.PGSQL.*.lock
    service postgresql start
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'bloodbank'\"" | grep -q 1 ||
        su postgres -c "psql -c \"CREATE ROLE bloodbank LOGIN PASSWORD 'bloodbank'\""
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'bloodbank'\"" | grep -q 1 ||
        su postgres -c "createdb -O bloodbank bloodbank"
    PGPASSWORD=bloodbank psql -h 127.0.0.1 -U bloodbank -d bloodbank -q -v ON_ERROR_STOP=1 -f db/schema.sql
    if [ -f package.json ]; then npm install --no-audit --no-fund; fi
    dotnet build src/App.vbproj
    dotnet build stubs/SignIn.vbproj
}

serve() {
    fastcgi-mono-server4 /applications=/:"$root" /socket=tcp:127.0.0.1:9000 &
    mono_pid=$!
    nginx -p "$root" -c nginx.conf &
    nginx_pid=$!
    trap 'kill $nginx_pid $mono_pid 2>/dev/null || true' EXIT
}

case "${1:-}" in
    start)
        setup
        serve
        echo "Serving http://127.0.0.1:8080/BloodBank/REorPendingScreening.aspx (Ctrl+C stops)"
        wait $nginx_pid
        ;;
    test)
        setup
        serve
        # wait until the host answers (a .config file gets its 403 once ASP.NET runs)
        for i in $(seq 120); do
            case $(curl -s -o /dev/null -w '%{http_code}' http://127.0.0.1:8080/web.config) in 000|502) sleep 1 ;; *) break ;; esac
        done
        dotnet test tests
        ;;
    *)
        echo "usage: $0 start|test" >&2
        exit 2
        ;;
esac
