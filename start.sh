#!/usr/bin/env bash
# Builds the site, makes its database if it is missing, and serves it on 127.0.0.1:$PORT
# (8080) until stopped. SITE names another folder to serve a copy of src/ from, with a
# database and pictures of its own; FASTCGI_PORT (9000) is the Mono server's port.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8080} FASTCGI_PORT=${FASTCGI_PORT:-9000} SITE=${SITE:-$PWD/src}
dotnet build src/TravellingAlone.vbproj -nologo -v q
if [ "$SITE" != "$PWD/src" ]; then
    mkdir -p "$SITE" && cp -r src/. "$SITE" && rm -f "$SITE"/App_Data/*.db* "$SITE"/Pictures/*.jpg
fi
[ -f "$SITE/App_Data/TravellingAlone.db" ] || sqlite3 "$SITE/App_Data/TravellingAlone.db" < src/App_Data/TravellingAlone.sql
RUN=$(mktemp -d)
cat > "$RUN/nginx.conf" <<CONF
user root;
daemon off;
pid $RUN/nginx.pid;
error_log stderr;
events {}
http {
    access_log off;
    client_body_temp_path $RUN;
    fastcgi_temp_path $RUN;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$RUN"' EXIT
fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:$FASTCGI_PORT &
nginx -c "$RUN/nginx.conf" &
wait
