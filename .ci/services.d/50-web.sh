#!/usr/bin/env bash
# Serves 011_Web (the built bin/ + markup + web.config in 011_Web/src): fastcgi-mono-server4 on 127.0.0.1:9001
# behind nginx on 127.0.0.1:8081. Idempotent; waits until the site answers.
cd "$(dirname "$0")/../.."
SITE=$(pwd)/011_Web/src
ok() { curl -s -o /dev/null -m 60 -w '%{http_code}' http://127.0.0.1:8081/Default.aspx | grep -q '^[23]'; }
# A fresh Mono server for the freshly built bin/ (Mono may not survive reloading a running application).
if [ -f /tmp/web-fastcgi.pid ] && kill -0 "$(cat /tmp/web-fastcgi.pid)" 2>/dev/null; then
  kill "$(cat /tmp/web-fastcgi.pid)"; sleep 1
fi
if ! ss -ltn | grep -q '127.0.0.1:9001 '; then
  MONO_IOMAP=all setsid nohup fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:9001 \
    /printlog=True >/tmp/web-fastcgi.log 2>&1 < /dev/null &
  echo $! > /tmp/web-fastcgi.pid
fi
if ! ss -ltn | grep -q '127.0.0.1:8081 '; then
  mkdir -p /tmp/web-nginx
  cat > /tmp/web-nginx/nginx.conf <<CONF
pid /tmp/web-nginx/nginx.pid;
error_log /tmp/web-nginx/error.log;
events { worker_connections 64; }
http {
  access_log /tmp/web-nginx/access.log;
  client_body_temp_path /tmp/web-nginx/body; fastcgi_temp_path /tmp/web-nginx/fastcgi;
  proxy_temp_path /tmp/web-nginx/proxy; uwsgi_temp_path /tmp/web-nginx/uwsgi; scgi_temp_path /tmp/web-nginx/scgi;
  client_max_body_size 100m;
  server {
    listen 127.0.0.1:8081;
    root $SITE;
    index Default.aspx;
    location / {
      fastcgi_pass 127.0.0.1:9001;
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_read_timeout 300;
    }
  }
}
CONF
  nginx -c /tmp/web-nginx/nginx.conf
fi
for i in $(seq 1 60); do ok && exit 0; sleep 1; done
echo "Web site did not answer on 127.0.0.1:8081 (see /tmp/web-fastcgi.log)" >&2; exit 1
