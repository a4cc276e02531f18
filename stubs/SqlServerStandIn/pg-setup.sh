#!/bin/bash
# SQL Server stand-in for SYROVEL (TDS → PostgreSQL): installs (if missing) and starts PostgreSQL, creates role and database syrovel. Run as root; safe to repeat.
set -euo pipefail
if ! ls /usr/lib/postgresql/*/bin/postgres >/dev/null 2>&1; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q
  apt-get install -y -q postgresql
fi
if [ -z "$(pg_lsclusters -h)" ]; then
  pg_createcluster "$(ls /usr/lib/postgresql | sort -n | tail -1)" main
fi
read -r ver name port status _ < <(pg_lsclusters -h | head -1)
if [ "$status" != online ]; then
  pg_ctlcluster "$ver" "$name" start
fi
psql_pg() { cd / && runuser -u postgres -- psql -p "$port" -v ON_ERROR_STOP=1 -tAq "$@"; }
if [ "$(psql_pg -c "SELECT 1 FROM pg_roles WHERE rolname = 'syrovel'")" != 1 ]; then
  psql_pg -c "CREATE ROLE syrovel LOGIN PASSWORD 'syrovel'"
fi
if [ "$(psql_pg -c "SELECT 1 FROM pg_database WHERE datname = 'syrovel'")" != 1 ]; then
  psql_pg -c "CREATE DATABASE syrovel OWNER syrovel"
fi
echo "PostgreSQL $ver/$name on port $port: role and database syrovel ready"
