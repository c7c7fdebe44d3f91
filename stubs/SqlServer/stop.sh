#!/usr/bin/env bash
# Stops the SQL Server stand-in and its PostgreSQL.
HERE="$(cd "$(dirname "$0")" && pwd)"
source "$HERE/settings.conf"
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
if [ -f "$RUNDIR/server.pid" ]; then
  PID=$(cat "$RUNDIR/server.pid")
  kill "$PID" 2>/dev/null && for i in $(seq 1 50); do kill -0 "$PID" 2>/dev/null || break; sleep 0.1; done
  rm -f "$RUNDIR/server.pid"
fi
if [ -f "$RUNDIR/pgdata/PG_VERSION" ]; then
  if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$PGBIN/pg_ctl" -D "$RUNDIR/pgdata" -m fast stop >/dev/null 2>&1
  else "$PGBIN/pg_ctl" -D "$RUNDIR/pgdata" -m fast stop >/dev/null 2>&1; fi
fi
exit 0
