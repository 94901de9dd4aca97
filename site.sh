#!/usr/bin/env bash
# bash site.sh        installs what is missing, builds, starts PostgreSQL and the site, and runs until stopped
# bash site.sh test   the same, but runs the tests against the site instead, then stops
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
PORT=${PORT:-8080}
FASTCGI_PORT=${FASTCGI_PORT:-9000}
RUN=$ROOT/.run
mkdir -p "$RUN"

packages="mono-complete mono-fastcgi-server4 nginx-light postgresql"
[ "${1:-}" = test ] && packages="$packages chromium chromium-driver"
missing=$(for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi
(cd src && npm ci --no-audit --no-fund)
dotnet build src/App.vbproj

started=()
cleanup() {
    for pid in "${started[@]}"; do kill "$pid" 2>/dev/null || true; done
    if [ -n "${stop_cluster:-}" ]; then pg_ctlcluster $stop_cluster stop; fi
}
trap cleanup EXIT
trap 'exit 130' INT TERM

[ -n "$(pg_lsclusters -h)" ] || pg_createcluster "$(ls /usr/lib/postgresql | sort -n | tail -n 1)" main
cluster=$(pg_lsclusters -h | head -n 1 | awk '{print $1 " " $2}')
if ! pg_lsclusters -h | grep -q online; then
    pg_ctlcluster $cluster start
    stop_cluster=$cluster
fi
holds() { runuser -u postgres -- psql -tAc "$1" | grep -q 1; }
if ! holds "SELECT 1 FROM pg_database WHERE datname = 'bloodbank'"; then
    holds "SELECT 1 FROM pg_roles WHERE rolname = 'bloodbank'" ||
        runuser -u postgres -- psql -c "CREATE ROLE bloodbank LOGIN PASSWORD 'bloodbank'"
    runuser -u postgres -- createdb -O bloodbank bloodbank
    for f in schema sample; do
        PGPASSWORD=bloodbank psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U bloodbank bloodbank -f "src/App_Data/$f.sql"
    done
fi

mkdir -p "$RUN/nginx"
cat > "$RUN/nginx.conf" <<EOF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_temp_path $RUN/nginx;
    proxy_temp_path $RUN/nginx;
    fastcgi_temp_path $RUN/nginx;
    uwsgi_temp_path $RUN/nginx;
    scgi_temp_path $RUN/nginx;
    server {
        listen 127.0.0.1:$PORT;
        root $ROOT/src;
        charset utf-8;
        location ~ ^/(css|node_modules)/ { }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
EOF
fastcgi-mono-server4 /applications=/:"$ROOT/src/" /socket=tcp:127.0.0.1:$FASTCGI_PORT > "$RUN/fastcgi.log" 2>&1 &
started+=($!)
nginx -c "$RUN/nginx.conf" &
started+=($!)

URL=http://127.0.0.1:$PORT/BloodBank/MonthlyInputView.aspx
for _ in $(seq 60); do
    curl -sf -o /dev/null "$URL" && break
    sleep 2
done

if [ "${1:-}" = test ]; then
    SITE_URL=$URL SITE_ROOT=$ROOT/src dotnet test tests/Tests.vbproj
else
    echo "The page: $URL"
    wait
fi
