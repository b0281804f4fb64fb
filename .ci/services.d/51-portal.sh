#!/usr/bin/env bash
# Driver portal (004_DriverPortal) on http://127.0.0.1:8082: fastcgi-mono-server4 on 127.0.0.1:9002 serving the site
# folder 004_DriverPortal/src (markup + web.config + the built bin/), behind its own nginx instance (own config and pid
# under /tmp/portal-nginx, so it runs beside any other nginx). Idempotent; waits until the sign-in page answers.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/../.." && pwd)
SITE="$ROOT/004_DriverPortal/src"
RUN=/tmp/portal-nginx
export MONO_IOMAP=all   # the code names its pages in any letter case (/login2.aspx), as on IIS
answers() { curl -s -o /dev/null -m 60 -w '%{http_code}' http://localhost:8082/Login2.aspx | grep -q '^200$'; }
answers && exit 0

mkdir -p "$RUN" "$SITE/DocUploads"
if ! (exec 3<>/dev/tcp/127.0.0.1/9002) 2>/dev/null; then
  cd "$SITE"
  setsid nohup fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:9002 /printlog=True \
    >/tmp/portal-fastcgi.log 2>&1 < /dev/null &
  cd "$ROOT"
fi
cat > "$RUN/nginx.conf" <<CONF
worker_processes 1;
pid $RUN/nginx.pid;
error_log $RUN/error.log;
events { worker_connections 64; }
http {
  access_log $RUN/access.log;
  client_body_temp_path $RUN/body; fastcgi_temp_path $RUN/fastcgi; proxy_temp_path $RUN/proxy;
  uwsgi_temp_path $RUN/uwsgi; scgi_temp_path $RUN/scgi;
  client_max_body_size 50m;
  server {
    listen 127.0.0.1:8082;
    root $SITE;
    location / {
      fastcgi_pass 127.0.0.1:9002;
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_read_timeout 300;
    }
  }
}
CONF
if [ -f "$RUN/nginx.pid" ] && kill -0 "$(cat "$RUN/nginx.pid")" 2>/dev/null; then
  nginx -e "$RUN/error.log" -c "$RUN/nginx.conf" -s reload
else
  nginx -e "$RUN/error.log" -c "$RUN/nginx.conf"
fi
for i in $(seq 1 60); do answers && exit 0; sleep 2; done
echo "driver portal did not answer on 8082; see /tmp/portal-fastcgi.log and $RUN/error.log" >&2
exit 1
