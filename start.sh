#!/usr/bin/env bash
# Builds the page, creates its database from the schema when it is absent, and serves it on
# 127.0.0.1: fastcgi-mono-server4 behind nginx, with nginx's basic authentication as the sign-in.
# Settings: PORT (8080; FastCGI takes PORT + 1), WEB_ROOT (web), RUN_DIR (run: nginx's files and
# the password file), NO_BUILD=1 to serve what is built already. Stops both servers on exit.
set -eu
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FASTCGI_PORT=$((PORT + 1))
WEB_ROOT=$(realpath "${WEB_ROOT:-web}")
RUN_DIR=$(realpath -m "${RUN_DIR:-run}")

[ -n "${NO_BUILD:-}" ] || dotnet build src/App.vbproj -nologo -v quiet
[ -f "$WEB_ROOT/App_Data/security.db" ] || sqlite3 "$WEB_ROOT/App_Data/security.db" < "$WEB_ROOT/App_Data/schema.sql"
mkdir -p "$RUN_DIR/tmp"
touch "$RUN_DIR/htpasswd"
cat > "$RUN_DIR/nginx.conf" <<CONF
daemon off;
user $(id -un) $(id -gn);
pid $RUN_DIR/nginx.pid;
error_log $RUN_DIR/error.log;
events { }
http {
    access_log $RUN_DIR/access.log;
    client_body_temp_path $RUN_DIR/tmp/body;
    fastcgi_temp_path $RUN_DIR/tmp/fastcgi;
    proxy_temp_path $RUN_DIR/tmp/proxy;
    server {
        listen 127.0.0.1:$PORT;
        root $WEB_ROOT;
        auth_basic "Security";
        auth_basic_user_file $RUN_DIR/htpasswd;
        location / {
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param REMOTE_USER \$remote_user;
        }
    }
}
CONF

fastcgi-mono-server4 /applications=/:"$WEB_ROOT"/ /socket=tcp:127.0.0.1:$FASTCGI_PORT > "$RUN_DIR/fastcgi.log" 2>&1 &
fastcgi=$!
nginx -c "$RUN_DIR/nginx.conf" -p "$RUN_DIR" &
nginx=$!
trap 'kill $fastcgi $nginx 2> /dev/null' EXIT
trap 'exit 0' TERM INT
echo "Serving http://127.0.0.1:$PORT/admin/passwords/bulkmove.aspx"
wait -n
