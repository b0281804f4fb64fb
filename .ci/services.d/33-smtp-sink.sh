#!/usr/bin/env bash
# SMTP sink on 127.0.0.1:2525 (stubs/SmtpSink); messages land in /tmp/smtp-sink.
cd "$(dirname "$0")/../.."
if ! (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null; then
  setsid nohup python3 stubs/SmtpSink/server.py </dev/null >/tmp/smtp-sink.log 2>&1 &
fi
for i in $(seq 1 50); do (exec 3<>/dev/tcp/127.0.0.1/2525) 2>/dev/null && exit 0; sleep 0.2; done
echo "SMTP sink on 2525 did not answer" >&2; exit 1
