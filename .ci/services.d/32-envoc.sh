#!/usr/bin/env bash
# Envoc REST API stand-in on 127.0.0.1:8091 (stubs/Envoc).
cd "$(dirname "$0")/../.."
if ! (exec 3<>/dev/tcp/127.0.0.1/8091) 2>/dev/null; then
  setsid nohup python3 stubs/Envoc/server.py </dev/null >/tmp/envoc.log 2>&1 &
fi
for i in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/8091) 2>/dev/null && exit 0; sleep 0.2; done
echo "Envoc stand-in on 8091 did not answer" >&2; exit 1
