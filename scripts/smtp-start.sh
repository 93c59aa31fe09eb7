#!/bin/bash
# Starts the SMTP server stand-in (stubs/smtp) on 127.0.0.1:${SMTP_PORT:-2525}; mail lands in .data/smtp/.
cd "$(dirname "$0")/.."
mkdir -p .data
[ -f .data/smtp.pid ] && kill -0 "$(cat .data/smtp.pid)" 2>/dev/null && exit 0
export SMTP_USERS="${SMTP_USERS:-trace:secret}"
nohup /usr/bin/python3 stubs/smtp/smtp_server.py .data/smtp "${SMTP_PORT:-2525}" > .data/smtp.log 2>&1 &
echo $! > .data/smtp.pid
for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/${SMTP_PORT:-2525}) 2>/dev/null && exit 0; sleep 0.2; done
echo "SMTP server did not start" >&2; exit 1
