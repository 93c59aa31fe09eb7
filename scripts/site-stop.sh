#!/bin/bash
# Stops nginx and Mono's FastCGI server started by scripts/site-start.sh (by pid), then the database.
cd "$(dirname "$0")/.."
for p in nginx fastcgi; do
  [ -f .data/$p.pid ] && kill "$(cat .data/$p.pid)" 2>/dev/null; rm -f .data/$p.pid
done
[ "$1" = --no-db ] || scripts/db-stop.sh
