#!/usr/bin/env bash
# Builds the site with its stand-ins (stubs/) and serves it on 127.0.0.1 through nginx and
# fastcgi-mono-server4. "./run.sh" serves until Ctrl-C; "./run.sh test" runs the tests against it.
# Either way it stops what it started.
set -eu
cd "$(dirname "$0")"
dotnet build stubs/Stubs.vbproj
cat > src/obj/nginx.conf <<CONF
daemon off; pid $PWD/src/obj/nginx.pid; error_log stderr;
events {}
http { access_log off; server { listen 127.0.0.1:8085; location / {
  include /etc/nginx/fastcgi_params; fastcgi_param PATH_INFO "";
  fastcgi_param SCRIPT_FILENAME $PWD/src\$fastcgi_script_name; fastcgi_pass 127.0.0.1:9085; } } }
CONF
trap 'kill $(jobs -p) 2>/dev/null' EXIT
mono src/bin/Stubs.exe src/web.config stubs/users.txt &
fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9085 &
nginx -c "$PWD/src/obj/nginx.conf" &
for i in $(seq 60); do
  curl -sfo /dev/null http://127.0.0.1:8085/ChangeLoginName.aspx && curl -so /dev/null http://127.0.0.1:8086/ && break
  sleep 1
done
if [ "${1:-}" = test ]; then
  dotnet test tests/Tests.vbproj
else
  echo "Open http://127.0.0.1:8085/SignIn.aspx?UserId=1001 (Ctrl-C stops)"
  wait
fi
