#!/usr/bin/env bash
# Starts PeldaLix under Mono: builds what is needed, starts the licence-server stand-in on 127.0.0.1 and
# creates the database from the shipped schema when it is missing. Runs inside Xvfb when there is no display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build PeldaLix/src/PeldaLix.vbproj -nologo -v q
dotnet build stubs/LicenseServer/LicenseServer.vbproj -nologo -v q
app=PeldaLix/src/bin/Debug/net48
# The stand-in's port (LICENSE_PORT, default 8765) is the one the program's setting names (PeldaLix.exe.config, WebServiceAddressFile).
port=${LICENSE_PORT:-8765}
sed -i "s#http://127.0.0.1:[0-9]*/#http://127.0.0.1:$port/#" $app/PeldaLix.exe.config
mono stubs/LicenseServer/bin/Debug/net48/LicenseServer.exe "$port" & server=$!
trap 'kill $server' EXIT
[ -f $app/PeldaLix.db ] || sqlite3 $app/PeldaLix.db < $app/PeldaLix.sql
cd $app
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono PeldaLix.exe; else xvfb-run -a mono PeldaLix.exe; fi
