#!/usr/bin/env bash
# Builds the program and its tests, starts the SQL Server stand-in on a new database made from
# src/schema.sql and stubs/sample.sql, and runs the tests with Mono under Xvfb.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/CYMEREL.Tests.vbproj
db="$(mktemp -d)/test.db"
python3 stubs/tds_sqlite.py "$db" stubs/sample.sql &
stub=$!
trap 'kill $stub' EXIT
for _ in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/bin/Debug/net48/CYMEREL.Tests.dll -parallel none
