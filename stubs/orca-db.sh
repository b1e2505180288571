#!/usr/bin/env bash
# Starts PostgreSQL and, if it isn't there, loads the stand-in ORCA database (stubs/orca.sql) as
# database orca, owned by user orca with password orca. Run as root.
set -e
cd "$(dirname "$0")"
v=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_ctlcluster "$v" main start 2>/dev/null || pg_ctlcluster "$v" main status >/dev/null
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'orca'\"" | grep -q 1; then
    su postgres -c "psql -q -c \"CREATE ROLE orca LOGIN PASSWORD 'orca'\"" 2>/dev/null || true
    su postgres -c "createdb -O orca -E UTF8 -T template0 orca"
    su postgres -c "psql -q -v ON_ERROR_STOP=1 -d orca" < orca.sql
fi
