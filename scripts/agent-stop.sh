#!/bin/bash
# Stops the agent of scripts/agent-start.sh (SIGTERM to the pid in its lock file; mono-service calls OnStop).
L=/tmp/Welrarel.SpamCenter.Agent.exe.lock
[ -f "$L" ] || exit 0
pid=$(cat "$L"); kill "$pid" 2>/dev/null
for i in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done; exit 0
