#!/bin/bash
# Builds the solution, starts the servers the tests need, runs every test, and ends the servers it
# started (servers already running are left running).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SpamCenter.slnx -nologo -v q
stops=""
trap 'for s in $stops; do bash scripts/$s-stop.sh; done' EXIT
up() { (echo > /dev/tcp/127.0.0.1/$1) 2>/dev/null; }
up 2525 || { bash scripts/smtp-start.sh; stops="$stops smtp"; }
up 11110 || { bash scripts/pop3-start.sh; stops="$stops pop3"; }
up 1433 || { bash scripts/db-start.sh; stops="$stops db"; }
up 3890 || { bash scripts/ldap-start.sh; stops="$stops ldap"; }
up 8095 || { bash scripts/locator-start.sh; stops="$stops locator"; }
up 8080 || { bash scripts/site-start.sh --no-db; stops="$stops site"; }
if [ -z "${DISPLAY:-}" ]; then   # AgentConfig's form needs a display
  Xvfb :99 -screen 0 1024x768x24 > /dev/null 2>&1 & xvfb=$!; export DISPLAY=:99
  trap 'kill $xvfb; for s in $stops; do bash scripts/$s-stop.sh; done' EXIT
fi
dotnet test SpamCenter.slnx --no-build -nologo -m:1
