#!/usr/bin/env bash
# Starts the SQL Server stand-in on cymerel.db (made from src/schema.sql and stubs/sample.sql
# when new), then the program with Mono; the stand-in stops when the program ends.
set -eu
cd "$(dirname "$0")"
dotnet build src/CYMEREL.vbproj
python3 stubs/tds_sqlite.py cymerel.db stubs/sample.sql &
stub=$!
trap 'kill $stub' EXIT
for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
mono src/bin/Debug/net48/CYMEREL.exe
