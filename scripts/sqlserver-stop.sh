#!/usr/bin/env bash
# Stops the SQL Server stand-in started by scripts/sqlserver-start.sh (PostgreSQL keeps running:
# scripts/pg-stop.sh stops it).
dir=${SQLSERVER_STUB_DIR:-/tmp/sqlserver-stub}
if [ -f "$dir/stub.pid" ]; then
  kill "$(cat "$dir/stub.pid")" 2>/dev/null || true
  rm -f "$dir/stub.pid"
fi
