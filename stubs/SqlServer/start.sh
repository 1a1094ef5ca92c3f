#!/bin/bash
# Starts the SQL Server stand-in: a PostgreSQL 15 cluster of its own (as the postgres user) and the
# TDS server (SqlServer.dll) in the background; waits until its port answers. Run as root.
# Settings: PHX_PG_DIR (cluster folder), PHX_SQL_PORT (1433), PHX_SA_PASSWORD, PHX_BACKUP_DIR (/var/tmp/phx-backup); more in README.
# The first start makes the seed backups PHX_SHARED_SEED.bak and PHX_TEMPLATE.bak in the backup folder from src/Phoenix/db;
# each start makes the NPI_DATA database from src/Phoenix/db/NPI_DATA.sql when it is absent.
set -e
cd "$(dirname "$0")"
PGBIN=/usr/lib/postgresql/15/bin
PGDIR=${PHX_PG_DIR:-/var/tmp/phx-pg}
PORT=${PHX_SQL_PORT:-1433}
BACKUP=${PHX_BACKUP_DIR:-/var/tmp/phx-backup}
DB=$(cd ../../src/Phoenix/db && pwd)   # the seed backups are made from the program's own schema scripts
if [ ! -f "$PGDIR/PG_VERSION" ]; then
  mkdir -p "$PGDIR" && chown postgres "$PGDIR"
  su postgres -s /bin/bash -c "$PGBIN/initdb -D $PGDIR -A trust -U postgres -E UTF8 >/dev/null"
fi
if ! su postgres -s /bin/bash -c "$PGBIN/pg_ctl -D $PGDIR status" >/dev/null 2>&1; then
  pg_ctlcluster 15 main stop >/dev/null 2>&1 || true   # the Debian package's own cluster would hold the port
  su postgres -s /bin/bash -c "$PGBIN/pg_ctl -D $PGDIR -l $PGDIR/log -w -o '-h 127.0.0.1 -p 5432 -k /tmp' start" >/dev/null
fi
su postgres -s /bin/bash -c "$PGBIN/psql -h 127.0.0.1 -tAc \"SELECT 1 FROM pg_database WHERE datname='phx'\" | grep -q 1 || $PGBIN/createdb -h 127.0.0.1 phx"
# runs from a copy, so that rebuilds of the project don't touch the running program
[ -f bin/Debug/net10.0/SqlServer.dll ] || dotnet build SqlServer.csproj -v q -nologo >/dev/null
if ! (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; then
  rm -rf /var/tmp/phx-sqlserver && cp -r bin/Debug/net10.0 /var/tmp/phx-sqlserver
  # databases an install makes beside the restored ones (NPI_DATA): their scripts run at each start, each makes what is absent
  mkdir /var/tmp/phx-sqlserver/seed && cp "$DB/NPI_DATA.sql" /var/tmp/phx-sqlserver/seed/
  nohup dotnet /var/tmp/phx-sqlserver/SqlServer.dll --port "$PORT" ${PHX_SA_PASSWORD:+--sa-password "$PHX_SA_PASSWORD"} \
    --backup-dir "$BACKUP" --seed-dir /var/tmp/phx-sqlserver/seed --seed-backups "PHX_SHARED_SEED.bak=$DB/PHX_SHARED.sql;PHX_TEMPLATE.bak=$DB/PHX_TEMPLATE.sql" \
    >/var/tmp/phx-sqlserver.log 2>&1 &
  for i in $(seq 1 240); do (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null && break; sleep 0.5; done
fi
(exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null || { echo "stand-in did not start; see /var/tmp/phx-sqlserver.log"; exit 1; }
