#!/usr/bin/env bash
# Starts the program on this machine: builds it and the SQL Server stand-in, starts the stand-in on
# 127.0.0.1 (database in ~/.norvinor/crm.db), then runs the program under Mono (under Xvfb when there is no display).
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete xvfb >/dev/null
fi
dotnet build src/NorviNorCRM.vbproj -c Release -v q -nologo
dotnet build stubs/SqlServer/SqlServerStandIn.vbproj -c Release -v q -nologo
PORT=${NORVINOR_SQL_PORT:-14330}
mkdir -p ~/.norvinor
dotnet stubs/SqlServer/bin/Release/net10.0/SqlServerStandIn.dll --port "$PORT" --db ~/.norvinor/crm.db \
  --init src/Database/schema.sql --init src/Database/data.sql > ~/.norvinor/sql.log 2>&1 &
SQLPID=$!
trap 'kill $SQLPID 2>/dev/null' EXIT
for i in $(seq 60); do grep -q listening ~/.norvinor/sql.log && break; sleep 1; done
cd src/bin/Release/net48
if [ -n "${DISPLAY:-}" ]; then mono NorviNorCRM.exe; else xvfb-run -a mono NorviNorCRM.exe; fi
