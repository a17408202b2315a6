#!/bin/bash
# (Re)creates the PrilaTor database and loads schema.sql then seed.sql.
# Usage: db/load.sh [dbname]   (default prilator). Runs psql as the postgres user.
set -e
DB="${1:-prilator}"
DIR="$(cd "$(dirname "$0")" && pwd)"
cd /

if [ "$(id -un)" = postgres ]; then
  PSQL=(psql -X -q -v ON_ERROR_STOP=1)
else
  PSQL=(runuser -u postgres -- psql -X -q -v ON_ERROR_STOP=1)
fi

"${PSQL[@]}" -d postgres -v db="$DB" <<'SQL'
SET client_min_messages TO warning;
SELECT format('CREATE ROLE prilator LOGIN SUPERUSER PASSWORD %L', 'prilator')
WHERE NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = 'prilator') \gexec
SELECT format('ALTER ROLE prilator LOGIN SUPERUSER PASSWORD %L', 'prilator') \gexec
SELECT format('DROP DATABASE IF EXISTS %I WITH (FORCE)', :'db') \gexec
SELECT format('CREATE DATABASE %I OWNER prilator', :'db') \gexec
SQL

"${PSQL[@]}" -d "$DB" -f - < "$DIR/schema.sql"
"${PSQL[@]}" -d "$DB" -f - < "$DIR/seed.sql"
echo "database $DB loaded"
