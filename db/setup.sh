#!/usr/bin/env bash
# Sets up the PostgreSQL database that stands in for SQL Server (run as root):
# starts the cluster when it is down, creates role dpm (password dpm) and the database
# ($DPM_DB, default dpm) when missing, loads schema.sql when it is not loaded yet.
# --fresh drops and recreates the database first.
set -e
cd "$(dirname "$0")"
db="${DPM_DB:-dpm}"
export PGOPTIONS="-c client_min_messages=warning"
su_psql() { runuser -u postgres -- psql -X -q -v ON_ERROR_STOP=1 "$@"; }

# The cluster: the first one pg_lsclusters lists, created when there is none.
if [ -z "$(pg_lsclusters -h)" ]; then
    pg_createcluster "$(ls /usr/lib/postgresql | sort -V | tail -1)" main
fi
read -r ver name _ status _ < <(pg_lsclusters -h | head -1)
case "$status" in online*) ;; *) pg_ctlcluster "$ver" "$name" start ;; esac

if [ -z "$(su_psql -d postgres -tAc "select 1 from pg_roles where rolname='dpm'")" ]; then
    su_psql -d postgres -c "create role dpm login password 'dpm'"
fi
if [ "$1" = "--fresh" ]; then
    su_psql -d postgres -c "drop database if exists \"$db\" with (force)"
fi
if [ -z "$(su_psql -d postgres -tAc "select 1 from pg_database where datname='$db'")" ]; then
    su_psql -d postgres -c "create database \"$db\" owner dpm"
fi

# The schema, loaded as the database owner in one transaction.
if [ -z "$(su_psql -d "$db" -tAc "select to_regclass('public.privat')")" ]; then
    { echo "set role dpm;"; cat schema.sql; } | su_psql -1 -d "$db"
fi

# Superuser only: integer -> boolean becomes an assignment cast, so "set aktiv=0" works.
su_psql -d "$db" -c "update pg_cast set castcontext='a' where castsource='int4'::regtype and casttarget='bool'::regtype"
echo "database $db ready"
