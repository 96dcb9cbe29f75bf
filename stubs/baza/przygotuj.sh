#!/bin/bash
# Creates the stand-in company database jk_opt (role jk_opt) on this machine's PostgreSQL and loads schemat.sql.
set -e
cd "$(dirname "$0")"
psql_() { runuser -u postgres -- psql -v ON_ERROR_STOP=1 -q "$@"; }
psql_ -c "DROP DATABASE IF EXISTS jk_opt" -c "DROP ROLE IF EXISTS jk_opt" -c "CREATE ROLE jk_opt LOGIN PASSWORD 'jk_opt'" -c "CREATE DATABASE jk_opt OWNER jk_opt"
runuser -u postgres -- psql -v ON_ERROR_STOP=1 -q -d "host=localhost dbname=jk_opt user=jk_opt password=jk_opt" -f schemat.sql
