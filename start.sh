#!/usr/bin/env bash
# Builds ValvaTo, creates its SQLite database from App_Data/Schema.sql where there is none, and
# serves it on 127.0.0.1:$PORT (default 8080): fastcgi-mono-server4 behind nginx.
# SKIP_BUILD=1 serves what is built; RUN_DIR holds nginx's files (default: a new temp folder).
set -eu
here=$(cd "$(dirname "$0")" && pwd)
web=${WEB_ROOT:-$here/002_ValvaTo/src}
port=${PORT:-8080}
fcgi_port=${FCGI_PORT:-$((port + 1000))}
run=${RUN_DIR:-$(mktemp -d)}
export MONO_IOMAP=all
[ "${SKIP_BUILD:-0}" = 1 ] || dotnet build "$web/ValvaTo.vbproj" -nologo -v q
[ -f "$web/App_Data/ValvaTo.db" ] || sqlite3 "$web/App_Data/ValvaTo.db" < "$web/App_Data/Schema.sql"
mkdir -p "$run" && chmod 755 "$run"  # nginx's workers keep large posted forms in it
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
  access_log off;
  client_body_temp_path $run/body; fastcgi_temp_path $run/fastcgi; proxy_temp_path $run/proxy;
  uwsgi_temp_path $run/uwsgi; scgi_temp_path $run/scgi;
  server {
    listen 127.0.0.1:$port;
    root $web;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:$fcgi_port;
    }
  }
}
CONF
fastcgi-mono-server4 /applications=/:"$web" /socket=tcp:127.0.0.1:$fcgi_port > "$run/fastcgi.log" 2>&1 &
fcgi=$!
nginx -c "$run/nginx.conf" &
web_server=$!
trap 'kill $fcgi $web_server 2>/dev/null; wait 2>/dev/null' EXIT INT TERM
echo "ValvaTo: http://127.0.0.1:$port/UI/ShowTrainingCourseTablePage.aspx"
wait -n
