#!/usr/bin/env bash
# Runs T-SQL files through the SQL Server stand-in's translator, without a client (GO separates
# batches): scripts/sqlserver-exec.sh [-d DATABASE] FILE...   (starts the stand-in first if needed)
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
dir=${SQLSERVER_STUB_DIR:-/tmp/sqlserver-stub}
"$root/scripts/sqlserver-start.sh"
exec dotnet "$dir/bin/SqlServerStub.dll" exec "$@"
