#!/usr/bin/env bash
# Builds everything, serves a copy of the site with a fresh database on a free loopback port,
# runs the tests against it over HTTP, then stops what it started.
set -euo pipefail
cd "$(dirname "$0")"
./build.sh
dotnet build tests/Tests.vbproj -nologo -v quiet

work=$(mktemp -d)
cp -r src "$work/site"
rm -f "$work/site/App_Data/passwords.db"
trap 'RUN_DIR="$work/run" ./start.sh stop; rm -rf "$work"' EXIT

# nginx takes the port, fastcgi-mono-server4 the next one: both must be free
for port in $(shuf -i 20000-60000 -n 100); do
    (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null || (exec 3<>"/dev/tcp/127.0.0.1/$((port + 1))") 2>/dev/null || break
done
PORT=$port WEB_ROOT="$work/site" RUN_DIR="$work/run" SKIP_BUILD=1 ./start.sh

SITE_URL="http://127.0.0.1:$port" WEB_ROOT="$work/site" \
    mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Tests.dll
