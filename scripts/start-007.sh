#!/usr/bin/env bash
# Starts 007 ObtaFen (the older program): builds it, starts the SQL Server stand-in (127.0.0.1,1433,
# which ObtaFen.Ini and the ServerOVH setting of ObtaFen.exe.config point at) and runs it under Mono,
# under Xvfb when there is no display. The start shows the splash, reads ObtaFen.Ini, tests the
# connections, signs in (frmLogin) and stops at the licence check (XfrmLicenzavb).
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/install.sh
dotnet build 007_ObtaFen/src/ObtaFen.vbproj -nologo -v q
if [ -f scripts/sqlserver-start.sh ]; then bash scripts/sqlserver-start.sh; fi
# btnAggProcedura starts DownloadAgg.exe from the program's folder (013), when it is built.
out=007_ObtaFen/src/bin/Debug
for f in 013_DownloadAgg/src/bin/Debug/DownloadAgg.exe*; do if [ -f "$f" ]; then cp "$f" "$out/"; fi; done
cd "$out"
export MONO_IOMAP=all
# The program runs in Italian (its Startup sets it-IT, and ModPrivato converts "27/11/2014" to a Date
# before that): the same culture from the start.
export LANG=it_IT.UTF-8
if [ -n "${DISPLAY:-}" ]; then exec mono ObtaFen.exe "$@"; else exec xvfb-run -a mono ObtaFen.exe "$@"; fi
