#!/usr/bin/env bash
# Starts a throwaway PostgreSQL server on 127.0.0.1, loads the project's SQL files, runs the given
# command with WELNONO_CNSTR (and psql's PG* settings) pointing at it, then stops the server.
# Usage: bash db.sh COMMAND [ARG...]   (the command runs from the repository's top folder)
set -euo pipefail
cd "$(dirname "$0")"
if ! ls /usr/lib/postgresql/*/bin/initdb >/dev/null 2>&1; then
  apt-get update && apt-get install -y postgresql
fi
bin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
data=$(mktemp -d)
as_pg=()
if [ "$(id -u)" = 0 ]; then chown postgres "$data"; as_pg=(runuser -u postgres --); fi
export PGHOST=127.0.0.1 PGPORT=${WELNONO_PGPORT:-54329} PGUSER=postgres PGDATABASE=welnono
"${as_pg[@]}" "$bin/initdb" -D "$data" -U postgres -A trust >/dev/null
"${as_pg[@]}" "$bin/pg_ctl" -D "$data" -l "$data/server.log" -w -o "-c listen_addresses=127.0.0.1 -p $PGPORT -k $data" start >/dev/null
trap '"${as_pg[@]}" "$bin/pg_ctl" -D "$data" -m fast stop >/dev/null; rm -rf "$data"' EXIT
"$bin/createdb" welnono
"$bin/psql" -q -v ON_ERROR_STOP=1 -f src/WELNONO.sql -f stubs/SeqCreator.sql
export WELNONO_CNSTR="Host=$PGHOST;Port=$PGPORT;Username=$PGUSER;Database=$PGDATABASE"
"$@"
