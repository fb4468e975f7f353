#!/usr/bin/env bash
# Starts the cross-match page: PostgreSQL with the schema loaded, then the built site under
# fastcgi-mono-server4 behind nginx on 127.0.0.1:8080. Run as root; the servers stay in the background.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
run=$root/.run
mkdir -p "$run/tmp"

service postgresql start >/dev/null
sql() { su postgres -c "psql -tAc \"$1\""; }
[ "$(sql "SELECT 1 FROM pg_roles WHERE rolname = 'bloodbank'")" = 1 ] || sql "CREATE ROLE bloodbank LOGIN PASSWORD 'bloodbank'" >/dev/null
[ "$(sql "SELECT 1 FROM pg_database WHERE datname = 'bloodbank'")" = 1 ] || su postgres -c "createdb -O bloodbank bloodbank"
PGPASSWORD=bloodbank PGOPTIONS='-c client_min_messages=warning' psql -q -h 127.0.0.1 -U bloodbank -d bloodbank -f "$root/db/schema.sql"

dotnet build "$root/src/App.vbproj" -nologo -v q

[ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null || true
[ -f "$run/mono.pid" ] && kill "$(cat "$run/mono.pid")" 2>/dev/null || true
sleep 1
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/tmp/body;
    fastcgi_temp_path $run/tmp/fastcgi;
    proxy_temp_path $run/tmp/proxy;
    server {
        listen 127.0.0.1:8080;
        root $root/src;
        location / {
            fastcgi_split_path_info ^(.+\.aspx)(/.*)\$;
            fastcgi_pass 127.0.0.1:9081;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO \$fastcgi_path_info;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
nohup setsid fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:9081 >"$run/mono.log" 2>&1 &
echo $! >"$run/mono.pid"
nohup setsid nginx -c "$run/nginx.conf" >"$run/nginx.log" 2>&1 &
for _ in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:8080/SignIn.aspx?ReturnUrl=/" && break
    sleep 1
done
echo "Sign in: http://127.0.0.1:8080/SignIn.aspx?HoCode=H1&UserCode=USER1&OutletCode=BB&ReturnUrl=%2FBloodBank%2FCrossMatchDetails.aspx%3FRequestCode%3DR1"
