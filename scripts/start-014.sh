#!/usr/bin/env bash
# Starts 014 ConfigGaltadex (frmUtility: edits ObtaFen.Ini, tests the connection, backs up the
# dbGaltadex* databases): builds it, starts the SQL Server stand-in (127.0.0.1,1433, as the shipped
# ObtaFen.Ini says) and runs it under Mono, under Xvfb when there is no display.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/install.sh
dotnet build 014_ConfigGaltadex/src/ConfigGaltadex.vbproj -nologo -v q
if [ -f scripts/sqlserver-start.sh ]; then bash scripts/sqlserver-start.sh; fi
cd 014_ConfigGaltadex/src/bin/Debug
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono ConfigGaltadex.exe "$@"; else exec xvfb-run -a mono ConfigGaltadex.exe "$@"; fi
