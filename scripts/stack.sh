#!/usr/bin/env bash
# The screen's stack on 127.0.0.1: PostgreSQL on a data folder of its own, fastcgi-mono-server4
# serving src/, and nginx in front of it.
#   stack.sh build        restores jQuery and builds src/App.vbproj into src/bin
#   stack.sh up NAME      starts the stack NAME (data, logs and pids in /tmp/ipcn-NAME)
#   stack.sh down NAME    stops what "up NAME" started
# Settings (environment): WEB_PORT (8080), FCGI_PORT (9000), DB_PORT (5433); FRESH=1 starts from
# an empty database.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cmd=${1:?build, up or down}
name=${2:-app}
run=/tmp/ipcn-$name
WEB_PORT=${WEB_PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
DB_PORT=${DB_PORT:-5433}
pgbin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)

as_postgres() {
  if [ "$(id -u)" = 0 ]; then su postgres -s /bin/bash -c "$*"; else bash -c "$*"; fi
}

psql_db() { "$pgbin/psql" -h 127.0.0.1 -p "$DB_PORT" -U postgres -v ON_ERROR_STOP=1 -q "$@"; }

case "$cmd" in
build)
  (cd "$root/src" && npm install --no-audit --no-fund --loglevel=error)
  dotnet build "$root/src/App.vbproj" -nologo -v q
  ;;
up)
  mkdir -p "$run"
  if [ "${FRESH:-0}" = 1 ] && [ -d "$run/pg" ]; then
    as_postgres "$pgbin/pg_ctl -D $run/pg -m fast stop" >/dev/null 2>&1 || true
    rm -rf "$run/pg"
  fi
  [ "$(id -u)" = 0 ] && chown postgres "$run"
  [ -d "$run/pg" ] || as_postgres "$pgbin/initdb -D $run/pg -A trust -U postgres" >"$run/initdb.log"
  as_postgres "$pgbin/pg_ctl -D $run/pg -l $run/pg.log -w -o \"-p $DB_PORT -k $run -c listen_addresses=127.0.0.1\" start" >/dev/null
  if ! psql_db -d postgres -tAc "select 1 from pg_database where datname = 'ipcreditnote'" | grep -q 1; then
    psql_db -d postgres -c "create database ipcreditnote"
    psql_db -d ipcreditnote -f "$root/src/App_Data/schema.sql"
  fi
  CAS_DB_PORT=$DB_PORT MONO_IOMAP=all nohup fastcgi-mono-server4 /applications=/:"$root/src/" \
    /socket=tcp:127.0.0.1:"$FCGI_PORT" >"$run/fastcgi.log" 2>&1 &
  echo $! >"$run/fastcgi.pid"
  cat >"$run/nginx.conf" <<CONF
daemon on;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  access_log $run/nginx-access.log;
  client_body_temp_path $run/nginx-body;
  fastcgi_temp_path $run/nginx-fastcgi;
  proxy_temp_path $run/nginx-proxy;
  uwsgi_temp_path $run/nginx-uwsgi;
  scgi_temp_path $run/nginx-scgi;
  server {
    listen 127.0.0.1:$WEB_PORT;
    root $root/src;
    location / {
      fastcgi_pass 127.0.0.1:$FCGI_PORT;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
    }
  }
}
CONF
  nginx -c "$run/nginx.conf" -p "$run"
  for _ in $(seq 1 120); do
    curl -fs -o /dev/null "http://127.0.0.1:$WEB_PORT/SignIn.ashx" && exit 0
    sleep 1
  done
  echo "stack $name did not answer on port $WEB_PORT; see $run/fastcgi.log" >&2
  exit 1
  ;;
down)
  [ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -p "$run" -s quit 2>/dev/null || true
  if [ -f "$run/fastcgi.pid" ]; then
    pkill -P "$(cat "$run/fastcgi.pid")" 2>/dev/null || true
    kill "$(cat "$run/fastcgi.pid")" 2>/dev/null || true
    rm -f "$run/fastcgi.pid"
  fi
  [ -d "$run/pg" ] && as_postgres "$pgbin/pg_ctl -D $run/pg -m fast stop" >/dev/null 2>&1 || true
  ;;
*)
  echo "usage: stack.sh build|up|down [name]" >&2; exit 2
  ;;
esac
