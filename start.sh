#!/usr/bin/env bash
# Builds the site if needed and serves src/ at http://127.0.0.1:8080/ in the foreground: Mono's
# FastCGI server on 127.0.0.1:9000 behind nginx. Ending this script stops both servers.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q src/App.vbproj
site="$PWD/src"
tmp=$(mktemp -d)
trap 'kill $fastcgi $web 2>/dev/null; rm -rf "$tmp"' EXIT
trap 'exit 0' INT TERM
cat > "$tmp/nginx.conf" <<CONF
daemon off;
pid $tmp/nginx.pid;
error_log $tmp/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $tmp/body;
    fastcgi_temp_path $tmp/fastcgi;
    server {
        listen 127.0.0.1:8080;
        root $site;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
MONO_IOMAP=all fastcgi-mono-server4 /applications=/:"$site/" /socket=tcp:127.0.0.1:9000 &
fastcgi=$!
nginx -c "$tmp/nginx.conf" -p "$tmp" &
web=$!
echo "Serving http://127.0.0.1:8080/PP/Home.aspx"
wait -n
