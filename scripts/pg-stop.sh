#!/usr/bin/env bash
# Stops the private PostgreSQL cluster started by scripts/pg-start.sh.
dir=${SQLSERVER_STUB_DIR:-/tmp/sqlserver-stub}
bin=${SQLSERVER_STUB_PG_BIN:-/usr/lib/postgresql/15/bin}
[ -f "$dir/pgdata/PG_VERSION" ] || exit 0
if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$bin/pg_ctl" -D "$dir/pgdata" -m fast stop >/dev/null 2>&1 || true
else "$bin/pg_ctl" -D "$dir/pgdata" -m fast stop >/dev/null 2>&1 || true; fi
