#!/usr/bin/env bash
# ./app.sh start  installs what is missing, builds, starts the database and the host, prints the address.
# ./app.sh test   the same, then runs the tests and ends what it started.
# Services log to files in .run/.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD run=$PWD/.run port=${PORT:-8080}
mkdir -p "$run"

need=()
for package in curl mono-runtime mono-fastcgi-server4 nginx mariadb-server libjs-jquery libjs-jquery-ui libjs-jquery-ui-theme-cupertino; do
  dpkg -s "$package" >/dev/null 2>&1 || need+=("$package")
done
if [ ${#need[@]} -gt 0 ]; then
  echo "installing ${need[*]}"
  (apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y "${need[@]}") > "$run/apt.log" 2>&1
fi

echo "building"
dotnet build src/App.vbproj -nologo > "$run/build.log" 2>&1 || { cat "$run/build.log"; exit 1; }

stop() {
  kill "$(cat "$run/fastcgi.pid")" 2>/dev/null || true
  nginx -s quit -c "$run/nginx.conf" 2>/dev/null || true
  [ -z "$stop_db" ] || service mariadb stop >> "$run/mariadb.log" 2>&1
}
stop_db=
[ "${1:-start}" = start ] || trap stop EXIT
if ! mysqladmin ping >/dev/null 2>&1; then
  service mariadb start > "$run/mariadb.log" 2>&1
  stop_db=1
fi
mysql < src/db/schema.sql

sed "s|@RUN@|$run|g; s|@ROOT@|$root|g; s|@PORT@|$port|g" nginx.conf > "$run/nginx.conf"
fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:9000 \
  /logfile="$run/fastcgi.log" > "$run/fastcgi.out" 2>&1 &
echo $! > "$run/fastcgi.pid"
nginx -c "$run/nginx.conf"

url=http://localhost:$port/Laundry/CallingPage.html
if [ "${1:-start}" = start ]; then
  echo "the app is at $url (stop: kill \$(cat .run/fastcgi.pid); nginx -s quit -c $run/nginx.conf)"
  exit 0
fi
# Wait for the host to answer.
for _ in $(seq 60); do curl -s -o /dev/null "http://localhost:$port/Login.aspx" && break; sleep 1; done
LAUNDRY_URL=http://localhost:$port dotnet test tests/Tests.vbproj -nologo
