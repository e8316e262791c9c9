#!/usr/bin/env bash
# Starts PostgreSQL (Debian's cluster) and creates the database named in src/App.config from
# Lordaren/Database/schema.sql, with the sample animal data of stubs/. Usage: .ci/db-setup.sh [database]
set -euo pipefail
cd "$(dirname "$0")/.."
db="${1:-lordaren}"
pg_lsclusters -h | grep -q . || pg_createcluster 15 main
pg_ctlcluster "$(pg_lsclusters -h | awk 'NR==1{print $1}')" main start 2>/dev/null || true
until pg_isready -h localhost -q; do sleep 1; done
su postgres -c "psql -q -tc \"SELECT 1 FROM pg_roles WHERE rolname='lordaren'\"" | grep -q 1 ||
  su postgres -c "psql -q -c \"CREATE ROLE lordaren LOGIN SUPERUSER PASSWORD 'lordaren'\""
su postgres -c "dropdb --if-exists $db" && su postgres -c "createdb -O lordaren $db"
export PGPASSWORD=lordaren
psql -q -v ON_ERROR_STOP=1 -h localhost -U lordaren -d "$db" -f Lordaren/Database/schema.sql
psql -q -v ON_ERROR_STOP=1 -h localhost -U lordaren -d "$db" -f stubs/arsoe-sample.sql
echo "database $db ready"
