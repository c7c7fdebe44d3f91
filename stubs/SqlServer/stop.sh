#!/usr/bin/env bash
# Stops the SQL Server stand-in and its PostgreSQL.
HERE="$(cd "$(dirname "$0")" && pwd)"
source "$HERE/settings.conf"
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
[ -f "$RUNDIR/server.pid" ] && kill "$(cat "$RUNDIR/server.pid")" 2>/dev/null && rm -f "$RUNDIR/server.pid"
if [ -f "$RUNDIR/pgdata/PG_VERSION" ]; then
  if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$PGBIN/pg_ctl" -D "$RUNDIR/pgdata" -m fast stop >/dev/null 2>&1
  else "$PGBIN/pg_ctl" -D "$RUNDIR/pgdata" -m fast stop >/dev/null 2>&1; fi
fi
exit 0
