#!/usr/bin/env bash
# Starts 009's updater (CalririaDownload.exe, FrmDownload): builds it, serves the update folder
# (file.Dat and the files it lists) with Python's http.server bound to 127.0.0.1, and runs the
# program under Mono (under Xvfb when there is no display) from a copy of its build in a run
# folder, where the downloaded files land; its UrlAggiornamento setting points at that server.
# Usage: scripts/start-009-download.sh [update-folder]    env: PORT (8009), RUN_DIR
set -euo pipefail
if [ -n "${1:-}" ]; then mkdir -p "$1"; served=$(cd "$1" && pwd); fi
cd "$(dirname "$0")/.."
bash scripts/install.sh
dotnet build 009_Calriria/src/Calriria.vbproj -nologo -v q
port=${PORT:-8009}
run=${RUN_DIR:-${TMPDIR:-/tmp}/calriria-009}
updates=${served:-$run-updates}
mkdir -p "$run" "$updates"
[ -f "$updates/file.Dat" ] || : > "$updates/file.Dat"
cp -ru 009_Calriria/src/bin/Debug/. "$run"/
sed -i "s|<value>[^<]*</value>|<value>http://127.0.0.1:$port/</value>|" "$run/CalririaDownload.exe.config"
python3 -m http.server "$port" --bind 127.0.0.1 --directory "$updates" >"$run/http.log" 2>&1 &
srv=$!
trap 'kill $srv 2>/dev/null' EXIT; trap 'exit 130' INT TERM
sleep 1
cd "$run"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono CalririaDownload.exe; else xvfb-run -a mono CalririaDownload.exe; fi
