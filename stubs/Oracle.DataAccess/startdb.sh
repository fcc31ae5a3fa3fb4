#!/bin/sh
# Stand-in for the Oracle server: starts a local PostgreSQL on 127.0.0.1:55210 (data in /tmp/frm-pgdata, run as
# the postgres user, since PostgreSQL refuses root) and, on the first start, creates the user and database "mate"
# (password "mate") with db/schema.sql and the Oracle built-ins in oracle_builtins.sql.
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=55210
data=/tmp/frm-pgdata
bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
as_pg() { su postgres -s /bin/sh -c "$*"; }
if [ ! -f "$data/PG_VERSION" ]; then
    mkdir -p "$data" && chown postgres "$data"
    as_pg "$bin/initdb -D $data -U postgres --auth-local=trust --auth-host=scram-sha-256 -E UTF8 --no-locale" >/dev/null
fi
if ! as_pg "$bin/pg_ctl -D $data status" >/dev/null 2>&1; then
    as_pg "$bin/pg_ctl -D $data -w -l $data/server.log -o \"-h 127.0.0.1 -p $port -k /tmp\" start" >/dev/null
fi
psql="psql -h /tmp -p $port -U postgres -v ON_ERROR_STOP=1 -q"
if [ -z "$(as_pg "$psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'mate'\"")" ]; then
    as_pg "$psql -c \"CREATE ROLE mate LOGIN PASSWORD 'mate'\" -c 'CREATE DATABASE mate OWNER mate'"
    cat "$here/../../db/schema.sql" "$here/oracle_builtins.sql" | as_pg "$psql -d mate -c 'SET ROLE mate' -f -"
fi
echo "database: 127.0.0.1:$port/mate"
