#!/bin/bash
# Ends the Active Directory stand-in started by ldap-start.sh (by its pid).
P=$(dirname "$0")/../.data/ldap/slapd.pid
[ -f "$P" ] && kill "$(cat "$P")" 2>/dev/null; rm -f "$P"; exit 0
