#!/bin/bash
# Starts Debian's PostgreSQL cluster on 127.0.0.1:5432 as the web application's database (as root):
# creates role and database lanwriter (password lanwriter) if missing and loads 011_LANwriter/db/schema.sql.
# Does nothing more when it already runs.
cd "$(dirname "$0")/.."
VERSION=$(ls /usr/lib/postgresql | sort -n | tail -1)
pg_lsclusters -h | grep -q "^$VERSION main" || pg_createcluster "$VERSION" main >/dev/null || exit 1
pg_lsclusters -h | grep -q "^$VERSION main .* online" || pg_ctlcluster "$VERSION" main start || exit 1
sql() { su postgres -c "psql -qtA -c \"$1\""; }
[ "$(sql "SELECT 1 FROM pg_roles WHERE rolname = 'lanwriter'")" = 1 ] ||
    sql "CREATE ROLE lanwriter LOGIN PASSWORD 'lanwriter'" || exit 1
[ "$(sql "SELECT 1 FROM pg_database WHERE datname = 'lanwriter'")" = 1 ] ||
    sql "CREATE DATABASE lanwriter OWNER lanwriter" || exit 1
PGPASSWORD=lanwriter PGOPTIONS="-c client_min_messages=warning" psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U lanwriter -d lanwriter -f 011_LANwriter/db/schema.sql
