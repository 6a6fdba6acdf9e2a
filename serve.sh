#!/usr/bin/env bash
# Builds the site and serves it in the foreground at http://127.0.0.1:$PORT/MoneyNetTransaction.aspx
# (PORT 8080 unless set): nginx in front of Mono's ASP.NET FastCGI server on PORT+1.
# Ctrl-C, or ending the script, stops both.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8080}
dotnet build src/App.vbproj
run=$(mktemp -d)
chmod 755 "$run"  # nginx workers keep their temporary files here
sed -e "s|@RUN@|$run|g" -e "s|@SITE@|$PWD/src|" -e "s|@PORT@|$PORT|" -e "s|@FASTCGI_PORT@|$((PORT + 1))|" nginx.conf > "$run/nginx.conf"
fastcgi-mono-server4 /applications=/:"$PWD/src/" /socket=tcp:127.0.0.1:$((PORT + 1)) &
fastcgi=$!
nginx -p "$run" -c "$run/nginx.conf" &
web=$!
trap 'kill $fastcgi $web 2>/dev/null; wait; rm -rf "$run"' EXIT
trap 'exit 130' INT TERM
echo "Serving http://127.0.0.1:$PORT/MoneyNetTransaction.aspx"
wait -n
