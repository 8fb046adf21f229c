#!/usr/bin/env bash
# Builds 013's DownloadAgg.exe and copies its build into a program folder, with the FtpDownload.Ini
# it reads there naming the HTTP server on 127.0.0.1 that holds Librerie_32bit.EXE.
# Usage: scripts/downloadagg-copy.sh folder port    (used by start-013-downloadagg.sh and start-007.sh)
set -euo pipefail
mkdir -p "$1"; dir=$(cd "$1" && pwd)
cd "$(dirname "$0")/.."
dotnet build 013_DownloadAgg/src/DownloadAgg.vbproj -nologo -v q
cp -ru 013_DownloadAgg/src/bin/Debug/. "$dir"/
printf '127.0.0.1:%s\r\n' "$2" > "$dir/FtpDownload.Ini"
