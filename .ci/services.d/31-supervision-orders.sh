#!/usr/bin/env bash
# SuperVision REST order stand-in on 127.0.0.1:8090 (stubs/SuperVisionOrders).
cd "$(dirname "$0")/../.."
if ! (exec 3<>/dev/tcp/127.0.0.1/8090) 2>/dev/null; then
  setsid nohup python3 stubs/SuperVisionOrders/server.py </dev/null >/tmp/supervision-orders.log 2>&1 &
fi
for i in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/8090) 2>/dev/null && exit 0; sleep 0.2; done
echo "SuperVision orders stand-in on 8090 did not answer" >&2; exit 1
