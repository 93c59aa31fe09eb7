#!/bin/bash
# Starts the private MariaDB (127.0.0.1:3307, datadir .data/mariadb) and the SQL Server stand-in
# (stubs/sqlserver, 127.0.0.1:${SC_TDS_PORT:-1433}); creates user sa and database spamcenter and loads
# db/spamcenter.sql when the database is missing. --fresh: drops the database and loads it anew.
set -e
cd "$(dirname "$0")/.."
D=$PWD/.data
PORT=${SC_TDS_PORT:-1433}
mkdir -p "$D"
alive() { [ -f "$D/$1.pid" ] && kill -0 "$(cat "$D/$1.pid")" 2>/dev/null; }
sql() { mariadb --no-defaults --socket="$D/mariadb.sock" -uroot "$@"; }

if ! alive mariadb; then
  [ -d "$D/mariadb/mysql" ] || mariadb-install-db --no-defaults --datadir="$D/mariadb" --user=root \
    --auth-root-authentication-method=socket --skip-test-db > "$D/mariadb-install.log" 2>&1
  nohup mariadbd --no-defaults --datadir="$D/mariadb" --socket="$D/mariadb.sock" --pid-file="$D/mariadb.pid" \
    --bind-address=127.0.0.1 --port=3307 --skip-name-resolve --sql-mode=MSSQL --lower-case-table-names=1 \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --user=root \
    --log-error="$D/mariadb.log" > /dev/null 2>&1 &
  echo $! > "$D/mariadb.pid"
  for i in $(seq 60); do sql -e 'SELECT 1' > /dev/null 2>&1 && break; sleep 0.5; done
  sql -e 'SELECT 1' > /dev/null || { echo "MariaDB did not start (see .data/mariadb.log)" >&2; exit 1; }
fi

sql -e "CREATE USER IF NOT EXISTS 'sa'@'%' IDENTIFIED BY 'SpamCenter1'; GRANT ALL PRIVILEGES ON *.* TO 'sa'@'%' WITH GRANT OPTION"
[ "$1" = --fresh ] && sql -e 'DROP DATABASE IF EXISTS spamcenter'
if [ -z "$(sql -N -e "SHOW DATABASES LIKE 'spamcenter'")" ]; then
  sql -e 'CREATE DATABASE spamcenter CHARACTER SET utf8mb4'
  if [ -f db/spamcenter.sql ] && ! sql spamcenter < db/spamcenter.sql; then
    sql -e 'DROP DATABASE spamcenter'; echo "db/spamcenter.sql did not load" >&2; exit 1
  fi
fi

if ! alive sqlserver; then
  dotnet build stubs/sqlserver/SqlServerStandIn.csproj -c Release -nologo -v q > "$D/sqlserver-build.log" 2>&1 ||
    { cat "$D/sqlserver-build.log" >&2; exit 1; }
  SC_TDS_PORT=$PORT nohup dotnet stubs/sqlserver/bin/Release/SqlServerStandIn.dll > "$D/sqlserver.log" 2>&1 &
  echo $! > "$D/sqlserver.pid"
fi
for i in $(seq 100); do (echo > /dev/tcp/127.0.0.1/$PORT) 2>/dev/null && exit 0; sleep 0.2; done
echo "SQL Server stand-in did not start (see .data/sqlserver.log)" >&2; exit 1
