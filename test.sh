#!/usr/bin/env bash
# Does what start.sh does, runs the tests against the started page and database, then stops what it started.
set -uo pipefail
cd "$(dirname "$0")"
RUN=$PWD/.run
stop() {
  [ -f "$RUN/nginx.pid" ] && nginx -c "$RUN/nginx.conf" -s stop 2>/dev/null
  [ -f "$RUN/fastcgi.pid" ] && pkill -P "$(cat "$RUN/fastcgi.pid")" 2>/dev/null; [ -f "$RUN/fastcgi.pid" ] && kill "$(cat "$RUN/fastcgi.pid")" 2>/dev/null
  rm -f "$RUN/fastcgi.pid"
  [ -f "$RUN/mariadb.started" ] && service mariadb stop >/dev/null && rm -f "$RUN/mariadb.started"
}
trap stop EXIT
./start.sh || exit 1
dotnet test tests/Tests.vbproj -nologo
