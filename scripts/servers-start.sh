#!/usr/bin/env bash
# Starts the stand-ins for the outside servers on 127.0.0.1; idempotent (a server whose pid file
# names a live process is left alone). Logs, pid files and served folders go under $RUN.
#   WsAdozioni (+ /ExpAdozioni/ files)  stubs/WsAdozioni   http://127.0.0.1:$ADOZIONI_PORT/service.asmx
#   WsLicenzeCalriria (always refuses)  stubs/WsAdozioni   http://127.0.0.1:$LICENZE_PORT/Service.asmx
#   WsSmartGaltadex (answers a fault)   stubs/WsAdozioni   http://127.0.0.1:$SMART_PORT/service.asmx
#   update files (Ver.xml, file.Dat)    stubs/UpdateServer http://127.0.0.1:$UPDATE_PORT/OBTAFEN/
#   FTP (reports, grid templates)       stubs/Ftp          ftp://127.0.0.1:$FTP_PORT/calriria.net/OBTAFEN/
#   SMTP (mail written to $RUN/mail)    stubs/Smtp         127.0.0.1:$SMTP_PORT
set -euo pipefail
ADOZIONI_PORT=${ADOZIONI_PORT:-8021}
LICENZE_PORT=${LICENZE_PORT:-8082}
SMART_PORT=${SMART_PORT:-8080}
UPDATE_PORT=${UPDATE_PORT:-8090}
FTP_PORT=${FTP_PORT:-2121}
SMTP_PORT=${SMTP_PORT:-2525}
RUN=${SERVERS_STUB_DIR:-/tmp/servers-stub}
SQL=${SQLSERVER_STUB_CONN:-Data Source=127.0.0.1,1433;User Id=sa;Password=sa;Encrypt=False}
PY=/usr/bin/python3

root=$(cd "$(dirname "$0")/.." && pwd)
mkdir -p "$RUN"

if ! "$PY" -c 'import pyftpdlib, aiosmtpd' 2>/dev/null; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq && apt-get install -y -qq python3-pyftpdlib python3-aiosmtpd >/dev/null
fi
stub=$root/stubs/WsAdozioni/bin/Debug/WsAdozioniStub.dll
[ -f "$stub" ] || dotnet build "$root/stubs/WsAdozioni/WsAdozioniStub.csproj" -nologo -v q >/dev/null

# The FTP folder: 015 asks for /calriria.net/OBTAFEN/<folder>/<report>.rpt (its own REPORT tree)
# and /calriria.net/OBTAFEN/Grid_/<folder>/<file>.xml (the grids' column templates, stubs/Ftp/Grid_).
ftp=$RUN/ftp/calriria.net/OBTAFEN
mkdir -p "$ftp/Grid_"
cp -ru "$root/015_CALRIRIAObtaFen/src/REPORT/." "$ftp/"
cp -ru "$root/stubs/Ftp/Grid_/." "$ftp/Grid_/"

# start NAME PORT COMMAND...: runs COMMAND in the background unless NAME's pid is alive, then
# waits until PORT accepts connections.
start() {
  local name=$1 port=$2; shift 2
  local pid=$RUN/$name.pid
  if [ -f "$pid" ] && kill -0 "$(cat "$pid")" 2>/dev/null; then return; fi
  setsid nohup "$@" >"$RUN/$name.log" 2>&1 < /dev/null &
  echo $! >"$pid"
  for _ in $(seq 300); do
    (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && return
    kill -0 "$(cat "$pid")" 2>/dev/null || break
    sleep 0.1
  done
  echo "servers-start: $name did not start (see $RUN/$name.log)" >&2
  return 1
}

start webservices "$ADOZIONI_PORT" dotnet "$stub" --adozioni "$ADOZIONI_PORT" --licenze "$LICENZE_PORT" \
  --smart "$SMART_PORT" --data "$RUN/wsadozioni" --sql "$SQL"
start update "$UPDATE_PORT" "$PY" -m http.server "$UPDATE_PORT" --bind 127.0.0.1 --directory "$root/stubs/UpdateServer/www"
start ftp "$FTP_PORT" "$PY" "$root/stubs/Ftp/ftp_stub.py" "$FTP_PORT" "$RUN/ftp"
start smtp "$SMTP_PORT" "$PY" "$root/stubs/Smtp/smtp_stub.py" "$SMTP_PORT" "$RUN/mail"
