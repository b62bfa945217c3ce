#!/usr/bin/env bash
# Stand-in for the Oracle server: starts the local PostgreSQL 15 server where it is down,
# creates the login and database "clsfind" where missing, and loads the example data
# (stubs/ejemplo.sql) anew. Running it twice is harmless.
set -euo pipefail
cd "$(dirname "$0")"
pg_ctlcluster 15 main status >/dev/null || pg_ctlcluster 15 main start
as_postgres() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -qtA "$@"; }
[ "$(as_postgres -c "SELECT 1 FROM pg_roles WHERE rolname = 'clsfind'")" = 1 ] \
    || as_postgres -c "CREATE ROLE clsfind LOGIN PASSWORD 'clsfind'"
[ "$(as_postgres -c "SELECT 1 FROM pg_database WHERE datname = 'clsfind'")" = 1 ] \
    || as_postgres -c "CREATE DATABASE clsfind OWNER clsfind"
PGPASSWORD=clsfind psql -v ON_ERROR_STOP=1 -q -h localhost -U clsfind -d clsfind -f ejemplo.sql
