#!/usr/bin/env bash
# Starts PostgreSQL (Debian package) and the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:1433, then loads the
# schema and seed rows (Database/*.sql) through the stand-in once. Idempotent: what already runs or is loaded stays.
set -euo pipefail
cd "$(dirname "$0")/../.."
ROOT=$(pwd)

# 1. PostgreSQL: a cluster (created if the package made none), started, password for the stand-in's connection
ver=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_lsclusters -h | grep -q . || pg_createcluster "$ver" main >/dev/null
read -r cver cname _ < <(pg_lsclusters -h | head -1)
pg_ctlcluster "$cver" "$cname" start >/dev/null 2>&1 || true
for i in $(seq 1 60); do pg_isready -q -h 127.0.0.1 -p 5432 && break; sleep 1; done
su postgres -c "psql -qc \"ALTER USER postgres PASSWORD 'fleet'\"" >/dev/null
# each SqlClient connection (pooled by every program) holds one PostgreSQL session
if [ "$(su postgres -c "psql -tAc 'SHOW max_connections'")" -lt 500 ]; then
  su postgres -c "psql -qc 'ALTER SYSTEM SET max_connections = 500'" >/dev/null
  pg_ctlcluster "$cver" "$cname" restart >/dev/null 2>&1
  for i in $(seq 1 60); do pg_isready -q -h 127.0.0.1 -p 5432 && break; sleep 1; done
fi

# 2. The stand-in (built with the solution; built here when started by hand)
port_open() { (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; }
if ! port_open; then
  # a CI run starts from the schema and seed alone
  [ "${CI:-}" = "true" ] && su postgres -c "dropdb --if-exists obdavio" >/dev/null
  dll=stubs/SqlServer/bin/Debug/SqlServer.dll
  [ -f "$dll" ] || dotnet build stubs/SqlServer/SqlServer.csproj -v q -nologo >/dev/null
  setsid nohup dotnet "$dll" 1433 >/tmp/sqlserver-standin.log 2>&1 </dev/null &
  for i in $(seq 1 60); do port_open && break; sleep 1; done
  port_open || { cat /tmp/sqlserver-standin.log; exit 1; }
fi

# 3. Schema and seed, through the stand-in, when the database has no tables yet
loaded=$(su postgres -c "psql -d obdavio -tAc \"SELECT to_regclass('public.company') IS NOT NULL\"")
if [ "$loaded" != "t" ]; then
  SQL_FILES="$(ls "$ROOT"/Database/*.sql | sort | tr '\n' ' ')" csharp -r:System.Data stubs/SqlServer/load.cs
fi
echo "SQL Server stand-in on 127.0.0.1:1433"
