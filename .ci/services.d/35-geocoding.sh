#!/usr/bin/env bash
# Google Geocoding stand-in on 127.0.0.1:8094 (stubs/Geocoding, Node with the npm package "zipcodes").
cd "$(dirname "$0")/../../stubs/Geocoding"
[ -d node_modules/zipcodes ] || npm install --no-audit --no-fund --silent >/tmp/geocoding-npm.log 2>&1
if ! (exec 3<>/dev/tcp/127.0.0.1/8094) 2>/dev/null; then
  setsid nohup node server.js </dev/null >/tmp/geocoding.log 2>&1 &
fi
for i in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/8094) 2>/dev/null && exit 0; sleep 0.2; done
echo "Geocoding stand-in on 8094 did not answer" >&2; exit 1
