#!/bin/bash
# Ends the SQL Server stand-in and the private MariaDB started by db-start.sh, by their pids.
cd "$(dirname "$0")/.."
for n in sqlserver mariadb; do
  f=.data/$n.pid
  [ -f "$f" ] || continue
  pid=$(cat "$f")
  if kill "$pid" 2>/dev/null; then
    for i in $(seq 120); do kill -0 "$pid" 2>/dev/null || break; sleep 0.5; done
  fi
  rm -f "$f"
done
