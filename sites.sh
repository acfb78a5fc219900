#!/usr/bin/env bash
# Builds the two sample sites and serves them under Mono: fastcgi-mono-server4 behind nginx, on loopback.
#   ./sites.sh start   serve both sites and print their URLs; Ctrl-C stops them
#   ./sites.sh test    serve both sites, run both test projects, then stop what it started
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
VERB=${1:-start}
VB_PORT=${VB_PORT:-8081}
CS_PORT=${CS_PORT:-8082}
RUN=$(mktemp -d)
PIDS=()
stop() { for pid in "${PIDS[@]}"; do kill "$pid" 2>/dev/null || true; done; wait 2>/dev/null || true; rm -rf "$RUN"; }
trap stop EXIT

dotnet build -nologo -v q 001_UltimateSitemapVB/src/UltimateSitemapVB.vbproj
dotnet build -nologo -v q 002_UltimateSitemapCS/src/UltimateSitemapCS.csproj

# site folder, nginx port, fastcgi port
SITES=("001_UltimateSitemapVB/src $VB_PORT $((VB_PORT + 1000))" "002_UltimateSitemapCS/src $CS_PORT $((CS_PORT + 1000))")
{
  echo "daemon off; user root; pid $RUN/nginx.pid; error_log $RUN/nginx.log; events {}"
  echo "http { access_log off; client_body_temp_path $RUN/body; fastcgi_temp_path $RUN/fastcgi;"
  for site in "${SITES[@]}"; do
    set -- $site
    echo "server { listen 127.0.0.1:$2; root $ROOT/$1; location / { include /etc/nginx/fastcgi_params;"
    echo "  fastcgi_param PATH_INFO \"\"; fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name; fastcgi_pass 127.0.0.1:$3; } }"
  done
  echo "}"
} > "$RUN/nginx.conf"
for site in "${SITES[@]}"; do
  set -- $site
  fastcgi-mono-server4 /applications=/:"$ROOT/$1/" /socket=tcp:127.0.0.1:$3 > "$RUN/mono-$3.log" 2>&1 &
  PIDS+=($!)
done
nginx -c "$RUN/nginx.conf" -p "$RUN" &
PIDS+=($!)

VB_URL=http://127.0.0.1:$VB_PORT/
CS_URL=http://127.0.0.1:$CS_PORT/
for url in "${VB_URL}Samples.aspx" "${CS_URL}DisplayTable.aspx"; do
  for _ in $(seq 120); do curl -sf -o /dev/null "$url" && continue 2; sleep 1; done
  echo "Not served after 120 s: $url" >&2; exit 1
done
echo "Visual Basic site: ${VB_URL}Samples.aspx"
echo "C# site:           ${CS_URL}DisplayTable.aspx"

case "$VERB" in
  start) echo "Ctrl-C stops both sites."; wait ;;
  test)
    export VB_SITE_URL=$VB_URL CS_SITE_URL=$CS_URL
    dotnet test tests/UltimateSitemapVB.Tests
    dotnet test tests/UltimateSitemapCS.Tests ;;
  *) echo "usage: $0 start|test" >&2; exit 2 ;;
esac
