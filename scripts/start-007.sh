#!/usr/bin/env bash
# Starts 007 ObtaFen (the older program): builds it, starts the SQL Server stand-in (127.0.0.1,1433,
# which ObtaFen.Ini names) and runs the program under Mono (under Xvfb when there is no display) from a
# copy of its build in a run folder, whose ObtaFen.exe.config points the remote server (ServerOVH) at
# the stand-in. The download folder is served with Python's http.server bound to 127.0.0.1 and named
# in AdoDownload.Ini (Servizi): the adoption download fetches <year>/<zip> from it. DownloadAgg.exe
# (013), which btnAggProcedura starts from the program's folder, is copied there with its
# FtpDownload.Ini naming the same server (Librerie_32bit.EXE). The start shows the splash, reads
# ObtaFen.Ini, tests the connections, signs in (frmLogin) and stops at the licence check (XfrmLicenzavb).
# Usage: scripts/start-007.sh [download-folder]    env: PORT (8007), RUN_DIR
set -euo pipefail
if [ -n "${1:-}" ]; then mkdir -p "$1"; served=$(cd "$1" && pwd); fi
cd "$(dirname "$0")/.."
bash scripts/install.sh
dotnet build 007_ObtaFen/src/ObtaFen.vbproj -nologo -v q
if [ -f scripts/sqlserver-start.sh ]; then bash scripts/sqlserver-start.sh; fi
port=${PORT:-8007}
run=${RUN_DIR:-${TMPDIR:-/tmp}/calriria-007}
files=${served:-$run-files}
mkdir -p "$run" "$files"
cp -ru 007_ObtaFen/src/bin/Debug/. "$run"/
bash scripts/downloadagg-copy.sh "$run" "$port"
sed -i "s|^Servizi=[^\r]*|Servizi=127.0.0.1:$port|" "$run/AdoDownload.Ini"
python3 - "$run/ObtaFen.exe.config" "127.0.0.1,${SQLSERVER_STUB_PORT:-1433}" <<'PY'
import sys
from xml.dom import minidom
path, server = sys.argv[1:]
doc = minidom.parse(path)
root = doc.documentElement
app = root.getElementsByTagName('appSettings') or [root.insertBefore(doc.createElement('appSettings'), root.firstChild)]
add = [e for e in app[0].getElementsByTagName('add') if e.getAttribute('key') == 'ServerOVH'] or [app[0].appendChild(doc.createElement('add'))]
add[0].setAttribute('key', 'ServerOVH')
add[0].setAttribute('value', server)
with open(path, 'w', encoding='utf-8') as f:
    doc.writexml(f, encoding='utf-8')
PY
python3 -m http.server "$port" --bind 127.0.0.1 --directory "$files" >"$run/http.log" 2>&1 &
srv=$!
trap 'kill $srv 2>/dev/null' EXIT; trap 'exit 130' INT TERM
sleep 1
cd "$run"
export MONO_IOMAP=all
# The program runs in Italian (its Startup sets it-IT, and ModPrivato converts "27/11/2014" to a Date
# before that): the same culture from the start.
export LANG=it_IT.UTF-8
if [ -n "${DISPLAY:-}" ]; then mono ObtaFen.exe; else xvfb-run -a mono ObtaFen.exe; fi
