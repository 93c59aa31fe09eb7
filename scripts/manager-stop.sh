#!/bin/bash
# Stops the Manager service started by scripts/manager-start.sh (SIGTERM to the pid in its lock file).
cd "$(dirname "$0")/.."
L=.data/manager.lock
[ -f $L ] && kill "$(cat $L)" 2>/dev/null; rm -f $L
