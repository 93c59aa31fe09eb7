#!/bin/bash
# Starts the agent under mono-service in the background (lock file /tmp/Welrarel.SpamCenter.Agent.exe.lock,
# as AgentConfig reads it), working in build/agent, where its config's folders lie: archive/ (the IMF
# archive folder), pickup/ (the mail server's pickup folder), badmail/, logs/ (its log, Agent.log).
cd "$(dirname "$0")/../build/agent" || exit 1
mkdir -p archive pickup badmail logs
mono-service -l:/tmp/Welrarel.SpamCenter.Agent.exe.lock -d:"$PWD" "$PWD/Welrarel.SpamCenter.Agent.exe"
