#!/usr/bin/env bash
# Starts the private PostgreSQL cluster behind the SQL Server stand-in (stubs/SqlServer); idempotent.
# Settings (environment): SQLSERVER_STUB_DIR (default /tmp/sqlserver-stub: cluster, log, backups),
# SQLSERVER_STUB_PG_PORT (default 54329), SQLSERVER_STUB_PG_BIN (default /usr/lib/postgresql/15/bin).
# Listens on 127.0.0.1 only; trust authentication for the user 'postgres'. Runs the server as the
# non-root user 'postgres' (PostgreSQL refuses root).
set -euo pipefail
dir=${SQLSERVER_STUB_DIR:-/tmp/sqlserver-stub}
port=${SQLSERVER_STUB_PG_PORT:-54329}
bin=${SQLSERVER_STUB_PG_BIN:-/usr/lib/postgresql/15/bin}
if [ ! -x "$bin/postgres" ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -qq && apt-get install -y -qq postgresql-15 >/dev/null
fi
id postgres >/dev/null 2>&1 || useradd --system --home-dir "$dir" --shell /bin/bash postgres
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
mkdir -p "$dir/pgdata" "$dir/run" "$dir/data"
[ "$(id -u)" = 0 ] && chown postgres "$dir" "$dir/pgdata" "$dir/run" && chmod 1777 "$dir/data"
chmod 700 "$dir/pgdata"
if [ ! -f "$dir/pgdata/PG_VERSION" ]; then
  as_pg "$bin/initdb" -D "$dir/pgdata" -U postgres -E UTF8 --locale=C.UTF-8 --auth=trust >"$dir/initdb.log"
fi
if ! as_pg "$bin/pg_ctl" -D "$dir/pgdata" status >/dev/null 2>&1; then
  as_pg "$bin/pg_ctl" -D "$dir/pgdata" -l "$dir/postgres.log" -w -t 60 \
    -o "-p $port -c listen_addresses=127.0.0.1 -k $dir/run -c fsync=off" start >/dev/null
fi
"$bin/pg_isready" -h 127.0.0.1 -p "$port" -t 30 >/dev/null
