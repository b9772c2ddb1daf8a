#!/usr/bin/env bash
# Makes the admission database on the local PostgreSQL 15 when it is missing (idempotent; installs nothing).
#   src/Database/create-db.sh [NAME]     NAME defaults to "admission"
# Starts the Debian cluster 15/main if it is down, creates the role admission (password admission,
# LOGIN SUPERUSER, search_path dbo) if missing, then creates database NAME from
# stubs/SqlServer/tsql_builtins.sql and src/Database/*.sql in file-name order.
# It also records the spelling of every mixed-case name in those files (dbo.TSql_Spelling), from which
# the T-SQL stand-in gives result columns their SQL Server spelling.
set -euo pipefail

DB="${1:-admission}"
HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
ROOT="$(cd "$HERE/../.." && pwd)"
FILES=("$ROOT/stubs/SqlServer/tsql_builtins.sql")
for f in "$HERE"/*.sql; do FILES+=("$f"); done

as_postgres() {
    if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else sudo -u postgres "$@"; fi
}
psql_admin() { as_postgres psql -X -q -v ON_ERROR_STOP=1 "$@"; }

if ! pg_lsclusters -h 2>/dev/null | awk '$1=="15" && $2=="main" {print $4}' | grep -q online; then
    if [ "$(id -u)" = 0 ]; then pg_ctlcluster 15 main start; else sudo pg_ctlcluster 15 main start; fi
fi
for i in $(seq 1 30); do as_postgres pg_isready -q && break; sleep 1; done

psql_admin -d postgres <<'SQL'
do $$ begin
  if not exists (select from pg_roles where rolname = 'admission') then
    create role admission login superuser password 'admission';
  end if;
end $$;
alter role admission set search_path = dbo;
alter role admission set datestyle = 'ISO, MDY';
SQL

exists=$(as_postgres psql -X -tAc "select 1 from pg_database where datname = '$DB'" -d postgres)
if [ "$exists" = 1 ]; then exit 0; fi

psql_admin -d postgres -c "create database \"$DB\" owner admission template template0 encoding 'UTF8' locale_provider icu icu_locale 'vi' locale 'C.UTF-8'"
trap 'psql_admin -d postgres -c "drop database if exists \"$DB\"" >/dev/null 2>&1 || true' ERR

for f in "${FILES[@]}"; do
    PGPASSWORD=admission psql -X -q -v ON_ERROR_STOP=1 -h localhost -U admission -d "$DB" -f "$f" >/dev/null
done

# Spellings: every identifier with a capital letter in the files (comments and string literals left out);
# of several spellings of one name, the first that is not all capitals.
{
    echo "create table dbo.TSql_Spelling (Name_lower varchar primary key, Spelling varchar not null);"
    echo "copy dbo.TSql_Spelling from stdin;"
    sed -e 's/--.*$//' -e "s/'[^']*'//g" "${FILES[@]}" \
      | grep -oE '"?[A-Za-z_][A-Za-z0-9_]*"?' | grep -v '"' | grep '[A-Z]' \
      | awk '{ l = tolower($0); up = ($0 == toupper($0));
               if (!(l in s) || (sup[l] && !up)) { s[l] = $0; sup[l] = up } }
             END { if (!("group" in s)) s["group"] = "Group"; for (l in s) print l "\t" s[l] }'
    echo '\.'
} | PGPASSWORD=admission psql -X -q -v ON_ERROR_STOP=1 -h localhost -U admission -d "$DB" >/dev/null
trap - ERR
echo "database $DB created"
