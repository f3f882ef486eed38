#!/usr/bin/env bash
# Installs what this machine lacks, builds the page, starts MariaDB (with the schema and seed rows),
# Mono's FastCGI server and nginx on 127.0.0.1, and prints the page's URL for the seeded visit.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
RUN=$ROOT/.run
mkdir -p "$RUN"

missing=()
for pkg in mono-fastcgi-server4 libmono-system-web-extensions4.0-cil nginx-light mariadb-server mariadb-client; do
  dpkg -s "$pkg" >/dev/null 2>&1 || missing+=("$pkg")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update -q
  DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${missing[@]}"
fi

dotnet build src/App.vbproj -nologo -v:q

if ! mariadb-admin ping >/dev/null 2>&1; then
  service mariadb start >/dev/null
  touch "$RUN/mariadb.started"
fi
mariadb -e "CREATE DATABASE IF NOT EXISTS emr; CREATE USER IF NOT EXISTS 'emr'@'%' IDENTIFIED BY 'emr'; GRANT ALL ON emr.* TO 'emr'@'%';"
mariadb emr < src/App_Data/schema.sql

if [ ! -f "$RUN/fastcgi.pid" ] || ! kill -0 "$(cat "$RUN/fastcgi.pid")" 2>/dev/null; then
  setsid fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:9000 >"$RUN/fastcgi.log" 2>&1 < /dev/null &
  echo $! > "$RUN/fastcgi.pid"
fi

mkdir -p "$RUN/nginx"
cat > "$RUN/nginx.conf" <<CONF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
  access_log off;
  client_body_temp_path $RUN/nginx/body;
  fastcgi_temp_path $RUN/nginx/fastcgi;
  proxy_temp_path $RUN/nginx/proxy;
  server {
    listen 127.0.0.1:8080;
    root $ROOT/src;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:9000;
    }
  }
}
CONF
if [ -f "$RUN/nginx.pid" ] && kill -0 "$(cat "$RUN/nginx.pid")" 2>/dev/null; then
  nginx -c "$RUN/nginx.conf" -s reload
else
  nginx -c "$RUN/nginx.conf"
fi

URL="http://127.0.0.1:8080/EMR/ERDoctorsNotes.aspx?DoCode=D001&pt_no=P0001&VisitNo=1001&VisitDate=$(date +%d/%m/%Y)"
for i in $(seq 1 60); do
  curl -s -o /dev/null -w '%{http_code}' "$URL" | grep -q 200 && break
  sleep 1
done
echo "$URL"
