#!/usr/bin/env bash
# Stand-in for the updater's download server (not the real one): serves the built calculator as
# http://127.0.0.1:PORT/updates/Umrechner.exe, handing the work on to python3's http.server.
# Usage: stubs/updateserver.sh [PORT]   (default 8080; build the calculator first)
set -e
root=$(mktemp -d)
mkdir "$root/updates"
cp "$(dirname "$0")/../001_Umrechner/src/bin/Debug/net48/Umrechner.exe" "$root/updates/"
exec python3 -m http.server "${1:-8080}" --bind 127.0.0.1 --directory "$root"
