#!/bin/bash
# Serves a built web root on http://127.0.0.1:PORT/ : Mono's ASP.NET FastCGI server behind nginx,
# both bound to 127.0.0.1. Runs until stopped (Ctrl+C or SIGTERM), then ends both by PID.
# Usage: host.sh WEBROOT PORT
set -e
root=$(cd "$1" && pwd)
port=$2
fcgi=$((port + 1000))
dir=$(mktemp -d)
cat > "$dir/nginx.conf" <<CONF
daemon off;
pid $dir/nginx.pid;
error_log $dir/error.log;
events { worker_connections 64; }
http {
    access_log off;
    client_body_temp_path $dir;
    proxy_temp_path $dir;
    fastcgi_temp_path $dir;
    uwsgi_temp_path $dir;
    scgi_temp_path $dir;
    include /etc/nginx/mime.types;
    server {
        listen 127.0.0.1:$port;
        root $root;
        location ~ \.(gif|png)\$ { }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fcgi;
        }
    }
}
CONF
fastcgi-mono-server4 /applications=/:"$root" /socket=tcp:127.0.0.1:$fcgi > "$dir/fastcgi.log" 2>&1 &
fcgi_pid=$!
nginx -c "$dir/nginx.conf" &
nginx_pid=$!
trap 'kill $nginx_pid $fcgi_pid 2>/dev/null; rm -rf "$dir"' EXIT
trap 'exit 0' INT TERM
echo "Serving $root on http://127.0.0.1:$port/ (logs in $dir)"
wait
