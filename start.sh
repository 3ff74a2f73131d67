#!/usr/bin/env bash
# Installs what the site needs, starts PostgreSQL (loading the schema into a new database), builds
# src/ and serves it with fastcgi-mono-server4 behind nginx at http://127.0.0.1:8080/FrontDesk/OPVisitSearch.aspx
# Run as root from anywhere; run again to rebuild and restart the site.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD

packages="mono-devel mono-fastcgi-server4 nginx postgresql libjs-jquery libjs-jquery-ui"
if ! dpkg -s $packages >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $packages >/dev/null
fi

# PostgreSQL on 127.0.0.1:5432, with the database and role named in src/web.config.
if ! pg_isready -q -h 127.0.0.1 -p 5432; then
  version=$(ls /usr/lib/postgresql | sort -n | tail -1)
  [ -d "/etc/postgresql/$version/main" ] || pg_createcluster "$version" main >/dev/null
  pg_ctlcluster "$version" main start
  for _ in $(seq 30); do pg_isready -q -h 127.0.0.1 -p 5432 && break; sleep 1; done
fi
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'cas'\"" | grep -q 1; then
  su postgres -c "psql -q -c \"CREATE ROLE cas LOGIN PASSWORD 'cas'\"" 2>/dev/null || true
  su postgres -c "createdb -O cas cas"
  PGPASSWORD=cas psql -q -h 127.0.0.1 -U cas -d cas -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql
fi

dotnet build src/App.vbproj -nologo -v quiet

mkdir -p .run
# Stops the site started before, from this checkout or another.
pkill -f fastcgi-mono-server4 || true
pkill -f "master process nginx -p .* -c nginx.conf" || true
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 >.run/fastcgi.log 2>&1 &
nginx -p "$root/" -c nginx.conf

url=http://127.0.0.1:8080/FrontDesk/OPVisitSearch.aspx
for _ in $(seq 60); do
  if curl -sf -o /dev/null "$url"; then echo "Serving $url"; exit 0; fi
  sleep 2
done
echo "The site did not answer at $url; see .run/fastcgi.log" >&2
exit 1
