#!/usr/bin/env bash
# Google stand-in (OAuth, Gmail, Calendar) on 127.0.0.1:8093 (stubs/Google).
cd "$(dirname "$0")/../.."
if ! (exec 3<>/dev/tcp/127.0.0.1/8093) 2>/dev/null; then
  GOOGLE_CLIENTS="local-client:local-secret,autosync-client:autosync-secret" setsid nohup python3 stubs/Google/server.py </dev/null >/tmp/google.log 2>&1 &
fi
for i in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/8093) 2>/dev/null && exit 0; sleep 0.2; done
echo "Google stand-in on 8093 did not answer" >&2; exit 1
