#!/usr/bin/env bash
# The stand-in web host: Mono's FastCGI server behind nginx, on this machine only (127.0.0.1 and
# [::1], which Mono takes for localhost).
# It serves the stand-in web services (stubs/*.asmx, classes in stubs/bin) on STUBS_PORT and the
# weather page (006_Web/src) on WEB_PORT. Build first (dotnet build at the root).
#   bash stubs/host.sh start    starts both and waits until they answer
#   bash stubs/host.sh stop     stops what start started
set -u
here=$(cd "$(dirname "$0")" && pwd)
web=$(cd "$here/../006_Web/src" && pwd)
STUBS_PORT=${STUBS_PORT:-8090}
WEB_PORT=${WEB_PORT:-8091}
run=${HOST_RUN_DIR:-/tmp/backend-host}

stop() {
  for f in "$run"/*.pid; do
    [ -f "$f" ] || continue
    pid=$(cat "$f"); rm -f "$f"
    kill "$pid" 2>/dev/null
    for i in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.2; done
  done
}

case "${1:-start}" in
  stop) stop; exit 0 ;;
  start) ;;
  *) echo "usage: $0 start|stop" >&2; exit 2 ;;
esac

stop
mkdir -p "$run"
fastcgi-mono-server4 /applications=/:"$here" /socket=tcp:127.0.0.1:$((STUBS_PORT + 1000)) > "$run/stubs.log" 2>&1 &
echo $! > "$run/fastcgi-stubs.pid"
fastcgi-mono-server4 /applications=/:"$web" /socket=tcp:127.0.0.1:$((WEB_PORT + 1000)) > "$run/web.log" 2>&1 &
echo $! > "$run/fastcgi-web.pid"

server() { # port, application folder
  cat <<CONF
  server {
    listen 127.0.0.1:$1;
    listen [::1]:$1;
    location / {
      fastcgi_pass 127.0.0.1:$(($1 + 1000));
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME $2\$fastcgi_script_name;
    }
  }
CONF
}
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  access_log off;
  client_body_temp_path $run/body;
  fastcgi_temp_path $run/fastcgi;
  proxy_temp_path $run/proxy;
$(server "$STUBS_PORT" "$here")
$(server "$WEB_PORT" "$web")
}
CONF
nginx -c "$run/nginx.conf" -p "$run" > "$run/nginx.log" 2>&1 &

# The first request to each application compiles it, so wait until both answer.
for url in "http://127.0.0.1:$STUBS_PORT/Service1.asmx" "http://127.0.0.1:$WEB_PORT/WebForm1.aspx"; do
  for i in $(seq 120); do
    curl -sf -o /dev/null "$url" && continue 2
    sleep 1
  done
  echo "host: $url does not answer; see $run" >&2
  stop
  exit 1
done
echo "stand-ins: http://127.0.0.1:$STUBS_PORT/  weather page: http://127.0.0.1:$WEB_PORT/WebForm1.aspx"
