#!/usr/bin/env bash
# Builds the Operating Systems page and serves it at http://127.0.0.1:$PORT/ until stopped:
# Mono's ASP.NET (fastcgi-mono-server4, on $PORT + 1) behind nginx.
# Settings: PORT (8080 by default) and SITE, the web root (src/ by default).
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8080}
SITE=$(realpath "${SITE:-src}")
dotnet build src/App.vbproj -nologo -v q
run=$(mktemp -d)
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run;
    fastcgi_temp_path $run;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$((PORT + 1));
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$run"' EXIT
export MONO_IOMAP=all
fastcgi-mono-server4 /applications=/:"$SITE"/ /socket=tcp:127.0.0.1:$((PORT + 1)) &
nginx -c "$run/nginx.conf" &
echo "Serving $SITE at http://127.0.0.1:$PORT/admin/hostsoperatingsystems/operatingsystems.aspx"
wait -n
