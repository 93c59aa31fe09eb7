#!/bin/bash
# Runs the Manager service (005) in the foreground from the site's bin (it finds the site one folder
# up): log in 010_ASP/src/logs/Manager.log, pid in .data/manager.lock. With the licence stand-in
# the licence check refuses, OnStart fails and mono-service ends with status 1.
cd "$(dirname "$0")/.."
B=$PWD/010_ASP/src/bin
mkdir -p "$B/../logs" .data
exec mono-service --no-daemon -d:"$B" -l:"$PWD/.data/manager.lock" -n:SpamCenter.Manager "$B/Welrarel.SpamCenter.Manager.exe"
