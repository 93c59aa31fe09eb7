#!/bin/bash
# Starts the site: database (scripts/db-start.sh), Mono's FastCGI server for /spamcenter -> 010_ASP/src
# (127.0.0.1:9100, stubs/vbnc on PATH for the VB markup pages) and nginx (scripts/nginx.conf) at
# http://127.0.0.1:8080/spamcenter/. Builds the site first. Pids in .data/.
set -e
cd "$(dirname "$0")/.."
D=$PWD/.data
mkdir -p "$D/nginx" 010_ASP/src/queue 010_ASP/src/logs
alive() { [ -f "$D/$1.pid" ] && kill -0 "$(cat "$D/$1.pid")" 2>/dev/null; }
[ "$1" = --no-db ] || scripts/db-start.sh
dotnet build 010_ASP/src/App.vbproj -nologo -v q
[ -f stubs/vbnc/obj/project.assets.json ] || dotnet restore stubs/vbnc/vbnc.csproj -v q
if ! alive fastcgi; then
  R=$PWD   # run in the site's folder: its trace log is logs/ there
  (cd 010_ASP/src && PATH=$R/stubs/vbnc:$PATH exec nohup fastcgi-mono-server4 /applications=/spamcenter:$R/010_ASP/src \
    /socket=tcp:127.0.0.1:9100 /loglevels=Standard /logfile="$D/fastcgi.log" > "$D/fastcgi.out" 2>&1) &
  echo $! > "$D/fastcgi.pid"
fi
alive nginx || nginx -p "$PWD/" -c "$PWD/scripts/nginx.conf"
for i in $(seq 100); do case $(curl -s -o /dev/null -w "%{http_code}" http://127.0.0.1:8080/spamcenter/) in 000|502) sleep 0.3 ;; *) exit 0 ;; esac; done
echo "site did not answer (see .data/fastcgi.log, .data/nginx-error.log)" >&2; exit 1
