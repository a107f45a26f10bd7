#!/bin/bash
# Starts the web application (011) on http://127.0.0.1:8011/ as root: nginx-light in front of
# fastcgi-mono-server4, with the database (hosts/postgres.sh) and the directory (hosts/ldap.sh) it
# reads. The site's root is 011_LANwriter/src, its compiled code in 011_LANwriter/src/bin/.
# "hosts/web.sh stop" stops it; a second start restarts it.
cd "$(dirname "$0")/.."
RUN=$PWD/.run/web SITE=$PWD/011_LANwriter/src PORT=8011
stop() {
    [ -f "$RUN/nginx.pid" ] && kill "$(cat "$RUN/nginx.pid")" 2>/dev/null
    [ -f "$RUN/fastcgi.pid" ] && kill "$(cat "$RUN/fastcgi.pid")" 2>/dev/null
    rm -f "$RUN"/*.pid; sleep 1
}
stop
[ "$1" = stop ] && exit 0
for host in postgres ldap; do [ -f hosts/$host.sh ] && { bash hosts/$host.sh || exit 1; }; done

dotnet build 011_LANwriter/src/LANwriter.vbproj -v q -nologo | grep -E " error |rror\(s\)"
[ "${PIPESTATUS[0]}" = 0 ] || exit 1
cp 011_LANwriter/src/bin/Debug/net48/*.dll "$SITE/bin/"
rm -f "$SITE/seed.aspx"    # the tests' page (test.sh adds it)

mkdir -p "$RUN/tmp"
cat > "$RUN/nginx.conf" <<EOF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/tmp;
    fastcgi_temp_path $RUN/tmp;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$((PORT + 1000));
        }
    }
}
EOF
setsid fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:$((PORT + 1000)) \
    > "$RUN/fastcgi.log" 2>&1 < /dev/null &
echo $! > "$RUN/fastcgi.pid"
nginx -c "$RUN/nginx.conf" || exit 1
# The first request compiles the site; wait for it.
for i in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:$PORT/LANwriter/bottom.aspx" && exit 0
    sleep 2
done
echo "the site did not start: see $RUN/fastcgi.log" >&2; exit 1
