#!/usr/bin/env bash
# Installs what the site and its tests need (Debian packages: run as root), builds and serves the
# site on 127.0.0.1:8080 with start.sh, runs the tests against it, and stops the site.
set -eu
cd "$(dirname "$0")"
apt-get update -qq
DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends \
    mono-fastcgi-server4 nginx libmono-sqlite4.0-cil libsqlite3-0 sqlite3 curl > /dev/null
./start.sh 8080 &
SITE=$!
trap 'kill $SITE; wait $SITE' EXIT
for attempt in $(seq 60); do
    [ "$(curl -s -o /dev/null -w '%{http_code}' -u admin:admin http://127.0.0.1:8080/default.aspx)" = 200 ] && break
    sleep 1
done
dotnet test tests/Tests.vbproj
