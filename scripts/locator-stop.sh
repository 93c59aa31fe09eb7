#!/bin/bash
# Ends the Locator stand-in started by locator-start.sh.
cd "$(dirname "$0")/.."
[ -f .data/locator.pid ] && kill "$(cat .data/locator.pid)" 2>/dev/null; rm -f .data/locator.pid
