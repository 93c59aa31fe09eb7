#!/bin/bash
# Ends the SMTP server stand-in started by smtp-start.sh.
cd "$(dirname "$0")/.."
[ -f .data/smtp.pid ] && kill "$(cat .data/smtp.pid)" 2>/dev/null; rm -f .data/smtp.pid
