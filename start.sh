#!/usr/bin/env bash
# Builds the page, lays out its web root in run/webroot, creates the database from src/schema.sql
# and stubs/data.sql when it is missing, and serves the page on 127.0.0.1 through
# fastcgi-mono-server4 behind nginx until stopped (Ctrl+C stops both).
# Settings: NURSENOTES_PORT (default 8090; the FastCGI server takes the port after it) and
# NURSENOTES_RUN, the folder for the web root, database and logs (default run/).
set -euo pipefail
cd "$(dirname "$0")"
port=${NURSENOTES_PORT:-8090}
fcgi_port=$((port + 1))
run=${NURSENOTES_RUN:-$PWD/run}
root=$run/webroot

dotnet build src/App.vbproj -c Release --nologo -v q
dotnet build stubs/Stubs.vbproj -c Release --nologo -v q
mkdir -p "$root/bin" "$root/App_Data" "$run/tmp"
cp src/web.config "$root/"
cp src/bin/Release/net48/*.dll stubs/bin/Release/net48/Stubs.dll "$root/bin/"
[ -f "$root/App_Data/caredesk.db" ] || cat src/schema.sql stubs/data.sql | sqlite3 "$root/App_Data/caredesk.db"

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
    uwsgi_temp_path $run/tmp/uwsgi;
    scgi_temp_path $run/tmp/scgi;
    server {
        listen 127.0.0.1:$port;
        root $root;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fcgi_port;
        }
    }
}
CONF

fastcgi-mono-server4 /applications=/:"$root" /socket=tcp:127.0.0.1:$fcgi_port > "$run/fastcgi.log" 2>&1 &
fcgi_pid=$!
nginx -e "$run/nginx-error.log" -c "$run/nginx.conf" &
nginx_pid=$!
trap 'kill $fcgi_pid $nginx_pid 2>/dev/null' EXIT
trap 'exit 0' INT TERM

page="CareDesk/NurseNotesGeneral.aspx?Pt_No=P1001&VisitNo=V2&DoCode=D1"
echo "Sign in and open the page for patient P1001, visit V2:"
echo "http://127.0.0.1:$port/SignIn.ashx?UserCode=NURSE1&HoCode=H1&UserName=Nurse&ReturnUrl=/$(printf %s "$page" | sed 's/?/%3F/; s/&/%26/g; s/=/%3D/g')"
wait
