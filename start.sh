#!/usr/bin/env bash
# Installs what is missing, starts PostgreSQL (creating the database from schema.sql if absent),
# installs the page's browser libraries, builds the site and serves it on 127.0.0.1:$SITE_PORT
# behind nginx, then prints the page's URL.
set -euo pipefail
cd "$(dirname "$0")"
ROOT="$PWD"
SITE_PORT="${SITE_PORT:-8080}"
FASTCGI_PORT="${FASTCGI_PORT:-9000}"
RUN="$ROOT/.run"

PACKAGES="mono-fastcgi-server4 nginx-light unixodbc odbc-postgresql postgresql llvm-14"
missing=""
for p in $PACKAGES; do dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi

# The database: PostgreSQL stands in for SQL Server, reached through ODBC.
service postgresql start >/dev/null
until su postgres -c "pg_isready -q"; do sleep 1; done
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname='pharmacy'\"" | grep -q 1; then
    su postgres -c "psql -q -c \"CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'\""
fi
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname='pharmacystore'\"" | grep -q 1; then
    su postgres -c "createdb -O pharmacy pharmacystore"
    PGPASSWORD=pharmacy psql -q -h 127.0.0.1 -U pharmacy -d pharmacystore -f schema.sql
fi

npm install --no-audit --no-fund --silent
dotnet build stubs/Login.vbproj -nologo -v q

# Serve src/ through fastcgi-mono-server4 behind nginx.
mkdir -p "$RUN"
pkill -f "fastcgi-mono-server4.exe" || true
[ -f "$RUN/nginx.pid" ] && nginx -c "$RUN/nginx.conf" -s stop 2>/dev/null || true
cat > "$RUN/nginx.conf" <<CONF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    server {
        listen 127.0.0.1:$SITE_PORT;
        root $ROOT/src;
        # The browser libraries from npm, at the paths the page names.
        location = /jqueryui/js/jquery.js { alias $ROOT/node_modules/jquery/dist/jquery.js; }
        location = /jqueryui/js/jquery-ui.js { alias $ROOT/node_modules/jquery-ui-dist/jquery-ui.js; }
        location = /jqueryui/js/jquery.dataTables.js { alias $ROOT/node_modules/datatables/media/js/jquery.dataTables.js; }
        location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css { alias $ROOT/node_modules/jquery-ui-dist/jquery-ui.css; }
        location /jqueryui/css/cupertino/images/ { alias $ROOT/node_modules/jquery-ui-dist/images/; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
CONF
nohup fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:"$FASTCGI_PORT" > "$RUN/fastcgi.log" 2>&1 &
nginx -c "$RUN/nginx.conf"
URL="http://127.0.0.1:$SITE_PORT/PharmacyStore/PartyWisePrinting.aspx"
for i in $(seq 60); do curl -sf -o /dev/null "$URL" && break; sleep 1; done
echo "$URL"
