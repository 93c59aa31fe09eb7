#!/bin/bash
# Builds the solution, starts the servers the tests need, runs every test, and ends the servers.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SpamCenter.slnx -nologo -v q
trap 'bash scripts/smtp-stop.sh; bash scripts/db-stop.sh' EXIT
bash scripts/smtp-start.sh
bash scripts/db-start.sh
dotnet test SpamCenter.slnx --no-build -nologo
