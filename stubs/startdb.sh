#!/usr/bin/env bash
# SQL Server stand-in: starts a private PostgreSQL cluster on 127.0.0.1:54329 (run as user postgres)
# and, where it is missing, creates the database named by $1 (default sqt) with src/schema.sql
# and stubs/sqlserver.sql loaded.
set -e
db=${1:-sqt}
top=$(cd "$(dirname "$0")/.." && pwd)
bin=$(pg_config --bindir)
data=/tmp/sqt-pgdata
if [ ! -d $data ]; then
  mkdir -p $data && chown postgres $data
  su postgres -c "$bin/initdb -D $data -A trust -U postgres" > /dev/null
fi
su postgres -c "$bin/pg_ctl -D $data status" > /dev/null ||
  su postgres -c "$bin/pg_ctl -D $data -l $data/log -o '-h 127.0.0.1 -p 54329 -k /tmp' -w start" > /dev/null
psql="psql -h 127.0.0.1 -p 54329 -U postgres -q -v ON_ERROR_STOP=1"
if [ -z "$($psql -d postgres -tAc "select 1 from pg_database where datname='$db'")" ]; then
  $psql -d postgres -c "create database $db"
  $psql -d $db -f "$top/src/schema.sql" -f "$top/stubs/sqlserver.sql"
fi
