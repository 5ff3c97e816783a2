#!/usr/bin/env bash
# Starts the site: builds it, makes App_Data/emr.db from App_Data's SQL where it is missing, and serves it with
# Mono's fastcgi-mono-server4 behind nginx on 127.0.0.1 until stopped.
# Settings: PORT (default 8080); SITE_ROOT, the application root to serve (default: this folder).
set -e
here=$(cd "$(dirname "$0")" && pwd)
root=${SITE_ROOT:-$here}
port=${PORT:-8080}
dotnet build "$here/src/App.vbproj" -nologo -v q >&2
[ -f "$root/App_Data/emr.db" ] || cat "$here/App_Data/schema.sql" "$here/App_Data/sample.sql" | sqlite3 "$root/App_Data/emr.db"
run=$(mktemp -d)
cat > "$run/nginx.conf" <<CONF
master_process off;
daemon off;
pid $run/nginx.pid;
events {}
http {
    access_log off;
    client_body_temp_path $run/body;
    fastcgi_temp_path $run/fastcgi;
    proxy_temp_path $run/proxy;
    server {
        listen 127.0.0.1:$port;
        root $root;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass unix:$run/fastcgi.sock;
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
PATH="$here/stubs:$PATH" fastcgi-mono-server4 --applications=/:"$root" --socket=unix:"$run/fastcgi.sock" &
nginx -p "$run" -e "$run/error.log" -c "$run/nginx.conf" &
echo "Site at http://127.0.0.1:$port/src/TreatmentSummary.aspx"
wait
