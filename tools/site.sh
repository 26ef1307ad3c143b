# Sourced by start.sh and test.sh: installs what the site needs, builds it, and runs PostgreSQL,
# Mono's fastcgi server and nginx for it, all on 127.0.0.1. Each run keeps its files in its own folder.
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)

install_and_build() {
    local missing="" p
    for p in mono-devel mono-fastcgi-server4 nginx postgresql; do
        dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"
    done
    if [ -n "$missing" ]; then
        apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null || return 1
    fi
    (cd "$ROOT" && npm install --no-audit --no-fund --silent) || return 1
    mkdir -p "$ROOT/src/Data/Jquery"
    cp "$ROOT/node_modules/jquery/dist/jquery.js" "$ROOT/node_modules/jquery-ui/dist/jquery-ui.min.js" "$ROOT/src/Data/Jquery/"
    dotnet build "$ROOT/src/App.vbproj" -nologo -v q
}

# stop_site RUNDIR: ends what an earlier run in RUNDIR started, by the ids it kept.
stop_site() {
    local run=$1 pgbin
    pgbin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
    if [ -f "$run/nginx.pid" ]; then kill "$(cat "$run/nginx.pid")" 2>/dev/null || true; fi
    if [ -f "$run/fastcgi.pid" ]; then kill -- "-$(cat "$run/fastcgi.pid")" 2>/dev/null || true; fi
    if [ -f "$run/pg/postmaster.pid" ]; then runuser -u postgres -- "$pgbin/pg_ctl" -D "$run/pg" -m fast -w stop >/dev/null || true; fi
    rm -f "$run/nginx.pid" "$run/fastcgi.pid"
}

# start_db RUNDIR PGPORT: PostgreSQL with its data in RUNDIR/pg, database "sclero" with the schema.
start_db() {
    local run=$1 port=$2 pgbin
    pgbin=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
    mkdir -p "$run" && chown postgres "$run"
    if [ ! -f "$run/pg/PG_VERSION" ]; then
        runuser -u postgres -- "$pgbin/initdb" -D "$run/pg" -A trust -U postgres >/dev/null || return 1
    fi
    runuser -u postgres -- "$pgbin/pg_ctl" -D "$run/pg" -l "$run/pg.log" -w \
        -o "-p $port -k $run -c listen_addresses=127.0.0.1" start >/dev/null || return 1
    psql -h 127.0.0.1 -p "$port" -U postgres -tAc "SELECT 1 FROM pg_database WHERE datname = 'sclero'" | grep -q 1 ||
        createdb -h 127.0.0.1 -p "$port" -U postgres sclero || return 1
    psql -h 127.0.0.1 -p "$port" -U postgres -d sclero -q -v ON_ERROR_STOP=1 -f "$ROOT/src/App_Data/schema.sql"
}

# start_web SITE RUNDIR FASTCGIPORT WEBPORT: the site folder served at http://127.0.0.1:WEBPORT/.
start_web() {
    local site=$1 run=$2 fcgi=$3 web=$4
    PATH="$ROOT/stubs:$PATH" MONO_IOMAP=all setsid fastcgi-mono-server4 \
        /applications=/:"$site" /socket=tcp:127.0.0.1:"$fcgi" >"$run/fastcgi.log" 2>&1 </dev/null &
    echo $! >"$run/fastcgi.pid"
    mkdir -p "$run/nginx" && chmod 777 "$run/nginx"
    cat >"$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/nginx/body;
    client_max_body_size 10m;
    fastcgi_temp_path $run/nginx/fastcgi;
    proxy_temp_path $run/nginx/proxy;
    uwsgi_temp_path $run/nginx/uwsgi;
    scgi_temp_path $run/nginx/scgi;
    server {
        listen 127.0.0.1:$web;
        root $site;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fcgi;
            fastcgi_read_timeout 300;
        }
    }
}
CONF
    nginx -c "$run/nginx.conf" || return 1
    # the first request compiles the page: wait for it
    local i
    for i in $(seq 1 120); do
        curl -sf -o /dev/null "http://127.0.0.1:$web/EMR/ScleroPatientRecord.aspx?CallFrom=MainMenu" && return 0
        sleep 2
    done
    echo "the site did not answer; see $run/fastcgi.log" >&2
    return 1
}
