#!/usr/bin/env bash
# Starts the obviVio createorder SOAP stand-in (stubs/obviVioOrders) on 127.0.0.1:8092 and waits until it answers.
cd "$(dirname "$0")/../.."
curl -s -o /dev/null http://127.0.0.1:8092/ && exit 0
setsid nohup python3 stubs/obviVioOrders/server.py 8092 >/tmp/obviVioOrders.log 2>&1 < /dev/null &
for i in $(seq 1 30); do curl -s -o /dev/null http://127.0.0.1:8092/ && exit 0; sleep 0.5; done
echo "obviVioOrders stand-in did not start" >&2; exit 1
