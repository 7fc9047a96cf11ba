#!/usr/bin/env bash
# Starts the Store Issue screen on this machine: MariaDB in its own data folder with the schema
# loaded, the build, mono-fastcgi-server4 and nginx, all on 127.0.0.1. Prints the address to open.
# PORT (8080) and FCGI_PORT (9090) choose the ports (MariaDB's, 3307, is in src/web.config); RUN_DIR (.run) holds the
# data, logs and configuration. Running it again restarts the servers and keeps the data.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
run=$(mkdir -p "${RUN_DIR:-$root/.run}" && cd "${RUN_DIR:-$root/.run}" && pwd)
port=${PORT:-8080} db_port=3307 fcgi_port=${FCGI_PORT:-9090}
"$root/scripts/stop.sh" >/dev/null 2>&1 || true

[ -d "$root/node_modules/jquery-ui" ] || (cd "$root" && npm install --no-audit --no-fund --silent)
dotnet build "$root/src/App.vbproj" -nologo -v q

db="mariadb --no-defaults -S $run/mysql.sock -u root"
if [ ! -d "$run/db" ]; then
    mariadb-install-db --no-defaults --datadir="$run/db" --user=root --auth-root-authentication-method=socket --skip-test-db >"$run/mariadb-install.log" 2>&1
fi
mariadbd --no-defaults --datadir="$run/db" --socket="$run/mysql.sock" --pid-file="$run/mysql.pid" --port="$db_port" \
    --bind-address=127.0.0.1 --user=root --log-error="$run/mariadb.log" >>"$run/mariadb.log" 2>&1 &
for _ in $(seq 60); do $db -e "SELECT 1" >/dev/null 2>&1 && break; sleep 0.5; done
if [ -z "$($db -N -e "SHOW DATABASES LIKE 'storeissue'")" ]; then
    $db -e "CREATE DATABASE storeissue; CREATE USER 'storeissue'@'127.0.0.1' IDENTIFIED BY 'storeissue'; GRANT ALL ON storeissue.* TO 'storeissue'@'127.0.0.1';"
    $db storeissue < "$root/db/schema.sql"
    $db storeissue < "$root/db/sample.sql"
fi

mkdir -p "$run/nginx"
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:"$fcgi_port" /logfile="$run/fastcgi.log" >"$run/fastcgi.out" 2>&1 &
echo $! > "$run/fastcgi.pid"
modules=$root/node_modules
cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx/error.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_body_temp_path $run/nginx/body;
    fastcgi_temp_path $run/nginx/fastcgi;
    proxy_temp_path $run/nginx/proxy;
    server {
        listen 127.0.0.1:$port;
        root $root/src;
        location = /js/jquery.js { alias $modules/jquery/jquery.js; }
        location = /js/jquery-ui.js { alias $modules/jquery-ui/jquery-ui.js; }
        location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css { alias $modules/jquery-ui/themes/cupertino/jquery-ui.css; }
        location /jqueryui/css/cupertino/images/ { alias $modules/jquery-ui/themes/cupertino/images/; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fcgi_port;
        }
    }
}
CONF
nginx -c "$run/nginx.conf"
for _ in $(seq 120); do curl -sf -o /dev/null "http://127.0.0.1:$port/SignIn.aspx" && break; sleep 0.5; done
echo "Store Issue: http://127.0.0.1:$port/PharmacyStore/StoreIssueNew.aspx (sign in at http://127.0.0.1:$port/SignIn.aspx)"
