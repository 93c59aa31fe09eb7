#!/bin/bash
# Builds the solution and runs every test.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build SpamCenter.slnx -nologo -v q
dotnet test SpamCenter.slnx --no-build -nologo
