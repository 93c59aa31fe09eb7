#!/bin/bash
# Ends the POP3 server of scripts/pop3-start.sh by its pid and waits until it is gone.
P=$(dirname "$0")/../.data/pop3/run/master.pid
[ -f "$P" ] || exit 0
pid=$(cat "$P"); kill "$pid" 2>/dev/null
for i in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done; exit 0
