#!/usr/bin/env bash
# Creates the sample database, builds the site and serves it on 127.0.0.1:PORT (default 8080)
# until stopped (Ctrl-C or SIGTERM).
set -eu
cd "$(dirname "$0")"
PORT=${1:-8080}
RUN=$(mktemp -d)
sqlite3 src/App_Data/PasswordResetPortal.db < src/App_Data/schema.sql
dotnet build src/App.vbproj -nologo -v quiet
sed -e "s|@RUN@|$RUN|g" -e "s|@PORT@|$PORT|g" -e "s|@FASTCGI_PORT@|$((PORT + 1))|g" \
    -e "s|@SITE@|$PWD/src|g" -e "s|@STUBS@|$PWD/stubs|g" stubs/nginx.conf > "$RUN/nginx.conf"
fastcgi-mono-server4 --applications=/:"$PWD/src" --socket=tcp:127.0.0.1:$((PORT + 1)) &
MONO=$!
nginx -e "$RUN/error.log" -c "$RUN/nginx.conf" -g 'daemon off;' &
NGINX=$!
trap 'kill $NGINX $MONO; wait; rm -rf "$RUN"' EXIT
trap 'exit 0' INT TERM
echo "Serving http://127.0.0.1:$PORT/passwordpolicies_edit.aspx?PasswordPolicyID=1"
wait
