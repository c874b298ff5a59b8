#!/usr/bin/env bash
# Builds the site and serves it on http://127.0.0.1:8080 until stopped: Mono's ASP.NET
# (fastcgi-mono-server4) runs src/ as the site's root, with nginx in front of it.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj
fastcgi-mono-server4 /applications=/:src/ /socket=tcp:127.0.0.1:9000 &
mono=$!
nginx -p "$PWD" -c nginx.conf &
web=$!
trap 'kill $mono $web 2>/dev/null' EXIT
wait -n
