#!/bin/bash
# Starts Szinkronizálás on this machine: the stand-in servers (stubs/servers.sh), then the
# program under Mono in a working folder (default: run/ at the top of the checkout) that holds
# its own files as "C:/Program Files/zenmevex/...". 7-Zip there is Debian's /usr/bin/7za, Backup
# Maker is stubs/backupmaker, the Startup folder (always there on Windows) is made, and
# stubs/ comes first on PATH for the explorer stand-in.
set -e
top=$(cd "$(dirname "$(readlink -f "$0")")/.." && pwd)
work=$(mkdir -p "${1:-$top/run}" && cd "${1:-$top/run}" && pwd)
bash "$top/stubs/servers.sh" >/dev/null
dotnet build "$top/src" -v q -nologo >/dev/null
mkdir -p "$work/C:/Program Files/zenmevex"
ln -sf /usr/bin/7za "$work/C:/Program Files/zenmevex/7za"
ln -sf /usr/bin/7za "$work/C:/Program Files/zenmevex/7za.exe"
mkdir -p "$work/C:/Program Files/zenmevex/Backup Maker" "$work/C:/Documents and Settings/All Users/Start Menu/Programs/Indítópult"
ln -sf "$top/stubs/backupmaker" "$work/C:/Program Files/zenmevex/Backup Maker/Backup Maker.exe"
cd "$work"
PATH="$top/stubs:$PATH" exec mono "$top/src/bin/Debug/net48/Szinkronizalas.exe"
