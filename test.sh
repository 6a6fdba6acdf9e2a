#!/usr/bin/env bash
# Builds the site, serves it on a spare port (serve.sh), runs the tests against it and stops the
# servers.
set -e
cd "$(dirname "$0")"
port=18080
while (: <> /dev/tcp/127.0.0.1/$port) 2> /dev/null || (: <> /dev/tcp/127.0.0.1/$((port + 1))) 2> /dev/null; do
    port=$((port + 2))
done
PORT=$port ./serve.sh &
server=$!
trap 'kill $server; wait $server || true' EXIT
dotnet build tests/Tests.vbproj
for second in $(seq 120); do
    curl -sf -o /dev/null http://127.0.0.1:$port/MoneyNetTransaction.aspx && break
    kill -0 $server
    sleep 1
done
SITE_URL=http://127.0.0.1:$port dotnet test tests/Tests.vbproj --no-build
