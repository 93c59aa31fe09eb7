#!/bin/bash
# Starts the Locator geo look-up stand-in (stubs/locator) on 127.0.0.1:${LOCATOR_PORT:-8095}.
cd "$(dirname "$0")/.."
mkdir -p .data
[ -f .data/locator.pid ] && kill -0 "$(cat .data/locator.pid)" 2>/dev/null && exit 0
nohup /usr/bin/python3 stubs/locator/locator.py "${LOCATOR_PORT:-8095}" > .data/locator.log 2>&1 &
echo $! > .data/locator.pid
for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/${LOCATOR_PORT:-8095}) 2>/dev/null && exit 0; sleep 0.2; done
echo "Locator stand-in did not start" >&2; exit 1
