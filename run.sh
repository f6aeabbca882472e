#!/bin/bash
# Builds the program and its stand-ins, starts the web stand-in and runs the program with mono.
# Usage: ./run.sh [ROOT]   ROOT: a folder of sites, one sub-folder a host (default: stubs/www)
set -e
here="$(cd "$(dirname "$0")" && pwd)"
root="$(cd "${1:-$here/stubs/www}" && pwd)"
port="${PORT:-8079}"
for project in src/2011.vbproj stubs/webkit/mono-webkit.vbproj stubs/webserver/webserver.vbproj; do
    dotnet build "$here/$project" -nologo -v q >/dev/null
done
gcc -shared -fPIC -o "$here/stubs/power/libwinpower.so" "$here/stubs/power/power.c"
mono "$here/stubs/webserver/bin/Debug/net48/webserver.exe" "$port" "$root" &
server=$!
trap 'kill $server' EXIT
sleep 1
http_proxy="http://127.0.0.1:$port" MONO_BROWSER_ENGINE=webkit MONO_IOMAP=all \
    MONO_PATH="$here/stubs/webkit/bin/Debug/net48" LD_LIBRARY_PATH="$here/stubs/power" \
    mono "$here/src/bin/Debug/net48/2011.exe"
