#!/usr/bin/env bash
# Starts a private PostgreSQL server on loopback, in a folder of its own, for the first connection
# string of the given .config (host, port, database and user come from it), and creates the
# database with the plug-in's schema and the host's SQL when it is missing. With --fresh the
# database is created anew.
set -euo pipefail
cd "$(dirname "$0")/.."
PATH=$PATH:$(ls -d /usr/lib/postgresql/*/bin | tail -1)
export PGOPTIONS=--client-min-messages=warning
config=$1
cs=$(grep -o 'connectionString="[^"]*"' "$config" | head -1 | sed 's/^connectionString="//; s/"$//')
get() { echo "$cs" | tr ';' '\n' | sed -n "s/^$1=//Ip" | head -1; }
host=$(get Host) port=$(get Port) db=$(get Database) user=$(get Username)
dir=${TMPDIR:-/tmp}/garlaren-pg-$port
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
if [ ! -s "$dir/PG_VERSION" ]; then
  mkdir -p "$dir"
  [ "$(id -u)" = 0 ] && chown postgres "$dir"
  as_pg initdb -D "$dir" -U "$user" -A trust -E UTF8 --no-locale >/dev/null
fi
if ! as_pg pg_ctl -D "$dir" status >/dev/null 2>&1; then
  as_pg pg_ctl -D "$dir" -l "$dir/server.log" -w -o "-c listen_addresses=$host -p $port -k $dir" start >/dev/null
fi
sql() { psql -X -q -h "$host" -p "$port" -U "$user" -v ON_ERROR_STOP=1 "$@"; }
if [ "${2:-}" = --fresh ]; then sql -d postgres -c "drop database if exists $db"; fi
if [ -z "$(sql -d postgres -tAc "select 1 from pg_database where datname = '$db'")" ]; then
  sql -d postgres -c "create database $db"
  sql -d "$db" -f src/schema.sql -f stubs/sql/host.sql
fi
