#!/usr/bin/env bash
# Starts the program here: builds it, serves stubs/stories.txt from the site stand-in on a free port,
# runs the program under Mono with http_proxy pointed at the stand-in, and ends the stand-in after.
set -e
cd "$(dirname "$0")/.."
dotnet build src -v q -nologo
exec 3< <(exec python3 stubs/site.py 0 stubs/stories.txt)
site=$!
trap 'kill $site' EXIT
read -r port <&3
http_proxy=http://127.0.0.1:$port mono src/bin/Debug/net48/MLIA.exe
