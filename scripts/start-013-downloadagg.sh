#!/usr/bin/env bash
# Starts 013's DownloadAgg.exe (frmDownloadAgg): builds it, serves the folder that holds
# Librerie_32bit.EXE with Python's http.server bound to 127.0.0.1, and runs the program under Mono
# (under Xvfb when there is no display) from a copy of its build in a run folder whose
# FtpDownload.Ini names that server. "Esegui Aggiornamento" downloads the file into Temp/ and writes
# Librerie.Ini; the Windows installer it then starts cannot run here.
# Usage: scripts/start-013-downloadagg.sh [download-folder]    env: PORT (8013), RUN_DIR
set -euo pipefail
if [ -n "${1:-}" ]; then mkdir -p "$1"; served=$(cd "$1" && pwd); fi
cd "$(dirname "$0")/.."
bash scripts/install.sh
port=${PORT:-8013}
run=${RUN_DIR:-${TMPDIR:-/tmp}/calriria-013}
files=${served:-$run-files}
mkdir -p "$run/Temp" "$files"
bash scripts/downloadagg-copy.sh "$run" "$port"
python3 -m http.server "$port" --bind 127.0.0.1 --directory "$files" >"$run/http.log" 2>&1 &
srv=$!
trap 'kill $srv 2>/dev/null' EXIT; trap 'exit 130' INT TERM
sleep 1
cd "$run"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then mono DownloadAgg.exe; else xvfb-run -a mono DownloadAgg.exe; fi
