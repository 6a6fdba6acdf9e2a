#!/usr/bin/env bash
# Builds the site, serves it on spare ports (serve.sh) twice, signed in as user 1 and as user 3, who
# has no accounts, runs the tests against both and stops the servers.
set -e
cd "$(dirname "$0")"
busy() { (: <> /dev/tcp/127.0.0.1/$1) 2> /dev/null; }
port=18080
while busy $port || busy $((port + 1)) || busy $((port + 2)) || busy $((port + 3)); do
    port=$((port + 4))
done
started() {
    for second in $(seq 120); do
        curl -sf -o /dev/null http://127.0.0.1:$1/MoneyNetTransaction.aspx && return
        kill -0 $2
        sleep 1
    done
}
PORT=$port ./serve.sh &
server=$!
trap 'kill $server $accountless 2> /dev/null; wait || true' EXIT
dotnet build tests/Tests.vbproj
started $port $server
SIGNIN_USERID=3 PORT=$((port + 2)) ./serve.sh &
accountless=$!
started $((port + 2)) $accountless
SITE_URL=http://127.0.0.1:$port NO_ACCOUNTS_SITE_URL=http://127.0.0.1:$((port + 2)) dotnet test tests/Tests.vbproj --no-build
