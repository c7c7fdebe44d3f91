#!/usr/bin/env bash
# Starts the SQL Server stand-in: PostgreSQL in a data folder of its own, then the TDS server, which loads
# database/*.sql into an empty database. Does nothing when it already answers. "start.sh reset" starts afresh.
set -e
HERE="$(cd "$(dirname "$0")" && pwd)"
source "$HERE/settings.conf"
PGBIN=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)
answers() { (exec 3<>"/dev/tcp/127.0.0.1/$PORT") 2>/dev/null; }
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }
[ "$1" = reset ] && bash "$HERE/stop.sh" && rm -rf "$RUNDIR"
answers && exit 0
if [ ! -f "$HERE/bin/SqlServer.dll" ] || [ -n "$(find "$HERE" -maxdepth 1 -newer "$HERE/bin/SqlServer.dll" \( -name '*.vb' -o -name '*.vbproj' -o -name '*.sql' \))" ]; then
  dotnet build "$HERE/SqlServer.vbproj" -nologo -v q -p:BuildProjectReferences=false >"$RUNDIR.build.log" 2>&1 || { cat "$RUNDIR.build.log"; exit 1; }
fi
mkdir -p "$RUNDIR"
[ "$(id -u)" = 0 ] && chown postgres "$RUNDIR"
if [ ! -f "$RUNDIR/pgdata/PG_VERSION" ]; then
  as_pg "$PGBIN/initdb" -D "$RUNDIR/pgdata" -U postgres --auth=trust -E UTF8 --locale=C.UTF-8 >/dev/null
fi
if ! as_pg "$PGBIN/pg_ctl" -D "$RUNDIR/pgdata" status >/dev/null 2>&1; then
  as_pg "$PGBIN/pg_ctl" -D "$RUNDIR/pgdata" -l "$RUNDIR/postgres.log" -w \
    -o "-k $RUNDIR -p $PGPORT -c listen_addresses='' -c max_connections=300 -c fsync=off" start >/dev/null
fi
nohup dotnet "$HERE/bin/SqlServer.dll" "$HERE/settings.conf" >"$RUNDIR/server.log" 2>&1 &
echo $! >"$RUNDIR/server.pid"
for i in $(seq 1 1500); do
  answers && { grep -v '^listening' "$RUNDIR/server.log" || true; exit 0; }
  kill -0 "$(cat "$RUNDIR/server.pid")" 2>/dev/null || { cat "$RUNDIR/server.log"; exit 1; }
  sleep 0.2
done
echo "SQL Server stand-in did not answer on port $PORT" >&2; exit 1
