#!/usr/bin/env bash
# Starts the stand-ins, as root: PostgreSQL with the stand-in ORCA database (stubs/orca.sql, loaded
# as database orca, user orca, password orca, if it isn't there) and the stand-in ORCA API / zip
# server (stubs/OrcaApiServer) on 127.0.0.1:8000, API user ormaster, password ormaster.
set -e
cd "$(dirname "$0")"
v=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_ctlcluster "$v" main start 2>/dev/null || pg_ctlcluster "$v" main status >/dev/null
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'orca'\"" | grep -q 1; then
    su postgres -c "psql -q -c \"CREATE ROLE orca LOGIN PASSWORD 'orca'\"" 2>/dev/null || true
    su postgres -c "createdb -O orca -E UTF8 -T template0 orca"
    su postgres -c "psql -q -v ON_ERROR_STOP=1 -d orca" < orca.sql
fi
if ! (echo > /dev/tcp/127.0.0.1/8000) 2>/dev/null; then
    dotnet build -nologo -v q OrcaApiServer/OrcaApiServer.vbproj
    nohup mono OrcaApiServer/bin/Debug/net48/OrcaApiServer.exe 8000 ormaster ormaster \
        "Host=127.0.0.1;Port=5432;Database=orca;Username=orca;Password=orca" > /tmp/OrcaApiServer.log 2>&1 &
    for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/8000) 2>/dev/null && break; sleep 0.2; done
fi
