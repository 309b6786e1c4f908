#!/bin/bash
# Makes the DPM2016 database: bash db/create_db.sh DBNAME [extra.sql ...]  (run as root)
# Creates the login role dpm (password dpm) if missing, drops and creates DBNAME owned by dpm,
# loads db/schema.sql as dpm, then each extra file.
set -e
[ -n "$1" ] || { echo "usage: $0 DBNAME [extra.sql ...]" >&2; exit 2; }
db=$1; shift
here=$(cd "$(dirname "$0")" && pwd)
pg() { PGOPTIONS="-c client_min_messages=warning" runuser -u postgres -- psql -X -q -v ON_ERROR_STOP=1 "$@"; }
pg -d postgres -c "do \$\$ begin if not exists (select from pg_roles where rolname = 'dpm') then
  create role dpm login password 'dpm'; end if; end \$\$;"
pg -d postgres -c "drop database if exists \"$db\" with (force)" -c "create database \"$db\" owner dpm"
load() { PGPASSWORD=dpm psql -X -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U dpm -d "$db" -f "$1"; }
load "$here/schema.sql"
for f in "$@"; do load "$f"; done
