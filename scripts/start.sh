#!/usr/bin/env bash
# Installs what the site needs, builds it, and starts PostgreSQL (schema loaded afresh), fastcgi-mono-server4
# and nginx on 127.0.0.1. Then prints the page's address and sign-in's.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
port=${PORT:-8080}
run=$root/run

if ! command -v fastcgi-mono-server4 >/dev/null || ! command -v nginx >/dev/null || ! command -v pg_ctlcluster >/dev/null; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-runtime mono-fastcgi-server4 nginx postgresql >/dev/null
fi
(cd "$root/src" && npm ci --no-audit --no-fund --silent)
dotnet build "$root/src/App.vbproj" -nologo -v quiet -clp:"ErrorsOnly;NoSummary"

# PostgreSQL: the cluster of Debian's package, a role and database "eclaim", the schema.
cluster=$(pg_lsclusters -h | awk 'NR==1 {print $1" "$2}')
pg_ctlcluster $cluster start 2>/dev/null || true
su postgres -c "psql -q -tc \"SELECT 1 FROM pg_roles WHERE rolname = 'eclaim'\" | grep -q 1 || psql -q -c \"CREATE ROLE eclaim LOGIN PASSWORD 'eclaim'\""
su postgres -c "psql -q -tc \"SELECT 1 FROM pg_database WHERE datname = 'eclaim'\" | grep -q 1 || createdb -O eclaim eclaim"
PGOPTIONS=--client-min-messages=warning PGPASSWORD=eclaim psql -q -h 127.0.0.1 -U eclaim eclaim -v ON_ERROR_STOP=1 -f "$root/db/schema.sql" >/dev/null

# The folders the page and the stand-ins write to; the exchange's mailboxes for the logins of the e-claim settings.
mkdir -p "$run/nginx" "$root/src/Insurance/ReportFolder/RAFiles" "$root/src/Insurance/ReportFolder/PharmacyRAFiles"
PGPASSWORD=eclaim psql -h 127.0.0.1 -U eclaim eclaim -At -F ' ' -c "SELECT l.paramvalue, p.paramvalue FROM eclaim_settings l JOIN eclaim_settings p ON p.paramid = replace(l.paramid, 'NAME', 'PASSWORD') WHERE l.paramid IN ('DHALOGINNAME', 'PHARMACYLOGINNAME')" |
while read -r login password; do
    mkdir -p "$run/exchange/$login"
    echo "$password" > "$run/exchange/$login/password"
done

# fastcgi-mono-server4 serves the site; nginx passes every request to it.
[ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null || true
[ -f "$run/fastcgi.pid" ] && kill "$(cat "$run/fastcgi.pid")" 2>/dev/null || true
sleep 1
MONO_IOMAP=all nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 >"$run/fastcgi.log" 2>&1 &
echo $! > "$run/fastcgi.pid"
cat > "$run/nginx.conf" <<CONF
worker_processes 1;
pid $run/nginx.pid;
error_log $run/nginx/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/nginx/body;
    fastcgi_temp_path $run/nginx/fastcgi;
    proxy_temp_path $run/nginx/proxy;
    uwsgi_temp_path $run/nginx/uwsgi;
    scgi_temp_path $run/nginx/scgi;
    client_max_body_size 10m;
    server {
        listen 127.0.0.1:$port;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
nginx -c "$run/nginx.conf"
for i in $(seq 1 60); do
    curl -s -o /dev/null "http://127.0.0.1:$port/Login.aspx" && break
    sleep 1
done
echo "E-Claim Remittance: http://127.0.0.1:$port/Insurance/EClaimRemittance.aspx"
echo "Sign-in (stand-in): http://127.0.0.1:$port/Login.aspx  (user admin, hospital H01)"
