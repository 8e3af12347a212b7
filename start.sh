#!/usr/bin/env bash
# Starts the program: builds it and the update-server stand-in, lays out the data folder
# (/usr/share/MelleVio/DaltaTia, Mono's CommonApplicationData) from install/ if it is absent,
# keeping an existing user database, starts the update server on 127.0.0.1 and runs the program
# under Mono with http_proxy pointing at it, on $DISPLAY or a new Xvfb. The server stops when
# the program exits.
set -eu
cd "$(dirname "$0")"
dotnet build src/AldaLin.vbproj -nologo -v q
dotnet build stubs/UpdateServer/UpdateServer.vbproj -nologo -v q

DATA=/usr/share/MelleVio/DaltaTia
if [ ! -f "$DATA/EngineFiles/DaltaTia.qzr" ] || [ ! -d "$DATA/Data" ]; then
    sh install/setup.sh "$DATA"
fi

bash printer.sh

log=$(mktemp)
mono stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe 0 > "$log" 2>&1 &
server=$!
trap 'kill $server 2>/dev/null; rm -f "$log"' EXIT
until grep -q "^listening on" "$log"; do
    kill -0 $server 2>/dev/null || { cat "$log" >&2; exit 1; }
    sleep 0.2
done
port=$(sed -n 's/^listening on 127\.0\.0\.1:\([0-9]*\).*/\1/p' "$log")

export MONO_IOMAP=all http_proxy=http://127.0.0.1:$port
unset no_proxy NO_PROXY
if [ -n "${DISPLAY:-}" ]; then
    mono src/bin/Debug/net48/AldaLin.exe
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/AldaLin.exe
fi
