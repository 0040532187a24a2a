#!/usr/bin/env bash
# Builds the page, starts PostgreSQL (creating the role, the database and its schema when they are
# missing) and serves src/ with Mono's FastCGI server behind nginx on 127.0.0.1.
# Usage: bash start.sh [PORT [UserIsAdministrator PassiveNode]]   (default: 8080, web.config as it is)
# Given the two settings, it serves a copy of the site with its own web.config and the same bin/.
set -euo pipefail
cd "$(dirname "$0")"
top=$PWD
port=${1:-8080}
run=$top/.run/$port
mkdir -p "$run"

dotnet build src/App.vbproj -nologo -v q

read -r version cluster _ status _ < <(pg_lsclusters -h | head -n 1)
if [ "$status" != online ]; then
  pg_ctlcluster "$version" "$cluster" start
  touch "$top/.run/postgres-started"
fi
as_postgres() { PGOPTIONS="-c client_min_messages=warning" runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qtA -c "$1"; }
if [ -z "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'healthreport'")" ]; then
  as_postgres "CREATE ROLE healthreport LOGIN PASSWORD 'healthreport'"
fi
as_postgres "GRANT pg_monitor TO healthreport"
if [ -z "$(as_postgres "SELECT 1 FROM pg_database WHERE datname = 'healthreport'")" ]; then
  as_postgres "CREATE DATABASE healthreport OWNER healthreport"
  PGPASSWORD=healthreport psql -h 127.0.0.1 -U healthreport -d healthreport -v ON_ERROR_STOP=1 -q -f src/App_Data/schema.sql
fi

root=$top/src
if [ $# -ge 3 ]; then
  root=$run/site
  mkdir -p "$root"
  for folder in bin images App_JScript; do ln -sfn "$top/src/$folder" "$root/$folder"; done
  sed -e "s/\"UserIsAdministrator\" value=\"[^\"]*\"/\"UserIsAdministrator\" value=\"$2\"/" \
      -e "s/\"PassiveNode\" value=\"[^\"]*\"/\"PassiveNode\" value=\"$3\"/" src/web.config > "$root/web.config"
fi

bash stop.sh "$port"
fastcgi=$((port + 1000))
nohup fastcgi-mono-server4 /applications=/:"$root"/ /socket=tcp:127.0.0.1:$fastcgi > "$run/fastcgi.log" 2>&1 &
echo $! > "$run/fastcgi.pid"
cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx.log;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:$port;
    root $root;
    location / {
      fastcgi_pass 127.0.0.1:$fastcgi;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
    }
  }
}
CONF
nginx -c "$run/nginx.conf" -p "$run"

url=http://127.0.0.1:$port/help/healthreport.aspx
for _ in $(seq 120); do
  [ "$(curl -s -o /dev/null -w '%{http_code}' "$url")" = 302 ] && break
  sleep 1
done
echo "$url"
