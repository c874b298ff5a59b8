#!/usr/bin/env bash
# On a clean checkout: installs the Debian packages that are missing (NuGet packages come with the
# build's restore), then builds and starts the site as start.sh does, runs the tests against it
# and stops it.
set -e
cd "$(dirname "$0")"
[ "$(id -u)" = 0 ] || sudo=sudo
faltam=$(for p in mono-devel mono-fastcgi-server4 nginx-light llvm curl; do dpkg -s $p >/dev/null 2>&1 || echo $p; done)
if [ -n "$faltam" ]; then
    $sudo apt-get update
    $sudo env DEBIAN_FRONTEND=noninteractive apt-get install -y $faltam
fi
bash start.sh &
site=$!
trap 'kill $site && wait $site || true' EXIT
until curl -sf -o /dev/null http://127.0.0.1:8080/WebComponent/Graph/Despesa/GraficoBarrasPorGrupo.aspx; do
    kill -0 $site
    sleep 1
done
dotnet test tests/App.Tests.vbproj
