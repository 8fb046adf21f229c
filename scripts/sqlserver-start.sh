#!/usr/bin/env bash
# Starts the SQL Server stand-in (stubs/SqlServer: a TDS server in front of PostgreSQL) and the
# PostgreSQL cluster behind it; idempotent (does nothing when the stand-in already listens).
# Settings (environment, defaults in brackets):
#   SQLSERVER_STUB_HOST [127.0.0.1]  SQLSERVER_STUB_PORT [1433]  SQLSERVER_STUB_BROWSER_PORT [1434, 0 = off]
#   SQLSERVER_STUB_DIR [/tmp/sqlserver-stub]: PostgreSQL cluster, build, log, detached database files
#   SQLSERVER_STUB_PG_PORT [54329]  SQLSERVER_STUB_PG_BIN [/usr/lib/postgresql/15/bin]
#   SQLSERVER_STUB_TRACE=1 logs every batch and its PostgreSQL translation to $SQLSERVER_STUB_DIR/stub.log
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
host=${SQLSERVER_STUB_HOST:-127.0.0.1}
port=${SQLSERVER_STUB_PORT:-1433}
dir=${SQLSERVER_STUB_DIR:-/tmp/sqlserver-stub}
listening() { (exec 3<>"/dev/tcp/$host/$port") 2>/dev/null; }
# The remote server's databases (and the licence database, without licence rows) belong to the
# stand-in: each stubs/SqlServer/schema/<database>.sql is created at the first start, and made again
# (its rows dropped) when the script is newer than its last seeding.
seed() {
  for f in "$root"/stubs/SqlServer/schema/*.sql; do
    db=$(basename "$f" .sql)
    [ "$dir/seeded-$db" -nt "$f" ] && continue
    printf 'DROP DATABASE IF EXISTS [%s]\nCREATE DATABASE [%s]\n' "$db" "$db" >"$dir/create-$db.sql"
    dotnet "$dir/bin/SqlServerStub.dll" exec "$dir/create-$db.sql" >>"$dir/seed.log" 2>&1
    dotnet "$dir/bin/SqlServerStub.dll" exec -d "$db" "$f" >>"$dir/seed.log" 2>&1 || { tail -20 "$dir/seed.log" >&2; exit 1; }
    touch "$dir/seeded-$db"
  done
}

"$root/scripts/pg-start.sh"
listening && { seed; exit 0; }

src="$root/stubs/SqlServer"
dll="$dir/bin/SqlServerStub.dll"
if [ ! -f "$dll" ] || [ -n "$(find "$src" -maxdepth 1 -newer "$dll" \( -name '*.cs' -o -name '*.sql' -o -name '*.csproj' \) | head -1)" ]; then
  dotnet build "$src/SqlServerStub.csproj" -c Release -o "$dir/bin" -nologo -v q >"$dir/build.log" 2>&1 \
    || { cat "$dir/build.log"; exit 1; }
fi
export SQLSERVER_STUB_HOST=$host SQLSERVER_STUB_PORT=$port SQLSERVER_STUB_DIR=$dir
setsid nohup dotnet "$dll" >>"$dir/stub.log" 2>&1 < /dev/null &
echo $! >"$dir/stub.pid"
for _ in $(seq 1 120); do
  listening && { seed; exit 0; }
  kill -0 "$(cat "$dir/stub.pid")" 2>/dev/null || { tail -20 "$dir/stub.log"; exit 1; }
  sleep 0.5
done
echo "sqlserver-start: the stand-in did not start listening on $host:$port" >&2
tail -20 "$dir/stub.log" >&2
exit 1
