#!/usr/bin/env bash
# Starts the page on http://127.0.0.1:8080/: PostgreSQL (when it is not running), the database with
# its schema and sample data, the build, Mono's FastCGI server and nginx in front of it.
# "./run.sh test" starts it the same way, runs the tests against it and stops it again.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD

pg_isready -q -h 127.0.0.1 || service postgresql start
until pg_isready -q -h 127.0.0.1; do sleep 1; done
admin() { (cd / && runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qAt -c "$1"); }
[ "$(admin "SELECT 1 FROM pg_roles WHERE rolname = 'pharmacy'")" = 1 ] || admin "CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'"
[ "$(admin "SELECT 1 FROM pg_database WHERE datname = 'pharmacy'")" = 1 ] || admin "CREATE DATABASE pharmacy OWNER pharmacy"
PGPASSWORD=pharmacy psql -h 127.0.0.1 -U pharmacy -d pharmacy -v ON_ERROR_STOP=1 -q \
    -f src/App_Data/schema.sql -f src/App_Data/sample.sql

dotnet build src/App.vbproj -nologo -v quiet

run=$(mktemp -d)
chmod 755 "$run"
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log stderr;
events {}
http {
    access_log off;
    client_body_temp_path $run/body;
    server {
        listen 127.0.0.1:8080;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null; wait; rm -rf "$run"' EXIT
fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 &
nginx -c "$run/nginx.conf" &
for _ in $(seq 120); do curl -sf -o /dev/null "http://127.0.0.1:8080/SignIn.axd?StoreCounter=1" && break; sleep 1; done
echo "Serving on http://127.0.0.1:8080/ - open http://127.0.0.1:8080/SignIn.axd?StoreCounter=1"

if [ "${1:-}" = test ]; then
    dotnet test tests -nologo
else
    wait
fi
