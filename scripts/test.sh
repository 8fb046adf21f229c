#!/usr/bin/env bash
# The one test command: installs what the machine lacks, builds every project of the solution,
# starts the stand-ins the tests talk to, and runs all tests (last line: 'N passed, N failed').
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/install.sh
dotnet build Calriria.sln -nologo -v q
bash scripts/sqlserver-start.sh
bash scripts/servers-start.sh
bash tests/run.sh
