#!/usr/bin/env bash
# Builds and starts the credit-note screen (PostgreSQL, fastcgi-mono-server4, nginx on 127.0.0.1),
# then prints the URL to open. Stop it with scripts/stop.sh.
set -euo pipefail
here=$(dirname "$0")
export WEB_PORT=${WEB_PORT:-8080} FCGI_PORT=${FCGI_PORT:-9000} DB_PORT=${DB_PORT:-5433}
bash "$here/stack.sh" build
bash "$here/stack.sh" up app
echo "Open http://127.0.0.1:$WEB_PORT/SignIn.ashx?UserCode=U1&HoCode=H1&IpCounter=C1"
