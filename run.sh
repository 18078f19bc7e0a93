#!/usr/bin/env bash
# Builds the site and serves it with Mono's FastCGI server behind nginx (see README).
#   bash run.sh install   installs what it needs: Debian's packages, npm's jquery, the NuGet packages
#   bash run.sh           serves http://127.0.0.1:8080/error/accountinvalid.aspx until Ctrl-C
#   bash run.sh test      runs the tests against it, beside copies of the site on port 8081, whose
#                         web.config names a custom logo, and on 8082, whose web.config names none
set -euo pipefail
cd "$(dirname "$0")"
here=$PWD
if [ "${1-}" = install ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y nginx-light mono-fastcgi-server4 \
        libmono-system-web4.0-cil libmono-system-web-extensions4.0-cil python3-aiosmtpd
    npm ci
    dotnet restore src/App.vbproj
    dotnet restore tests/AccountInvalid.Tests.vbproj
    exit
fi
dotnet build src/App.vbproj
work=$(mktemp -d)
pids=()
trap 'kill "${pids[@]}" 2>/dev/null; wait; rm -rf "$work"' EXIT

wait_for_port() {
    for _ in $(seq 100); do (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null && return; sleep 0.2; done
    echo "nothing answers on port $1" >&2; return 1
}

# serve SITE_ROOT PORT: the site on PORT, behind the sign-in stand-in (stubs/users.htpasswd).
serve() {
    local conf=$work/nginx-$2 fastcgi=$(($2 + 1000))
    mkdir -p "$conf"
    fastcgi-mono-server4 /applications=/:"$1" /socket=tcp:127.0.0.1:$fastcgi > "$conf/mono.log" 2>&1 &
    pids+=($!)
    cat > "$conf/nginx.conf" <<EOF
daemon off;
pid $conf/nginx.pid;
error_log $conf/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $conf/body;
    fastcgi_temp_path $conf/fastcgi;
    proxy_temp_path $conf/proxy;
    uwsgi_temp_path $conf/uwsgi;
    scgi_temp_path $conf/scgi;
    server {
        listen 127.0.0.1:$2;
        root $1;
        auth_basic "Active Directory";
        auth_basic_user_file $here/stubs/users.htpasswd;
        location / {
            fastcgi_pass 127.0.0.1:$fastcgi;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
EOF
    nginx -e "$conf/error.log" -c "$conf/nginx.conf" &
    pids+=($!)
    wait_for_port "$fastcgi"
    wait_for_port "$2"
}

# The mail server prints each message that it receives: to the terminal, or to a log for the tests.
[ "${1-}" = test ] && exec 3>"$work/mail.log" || exec 3>&1
PYTHONUNBUFFERED=1 /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:2525 >&3 &
pids+=($!)
wait_for_port 2525
serve "$here/src" 8080
if [ "${1-}" = test ]; then
    # serve_copy NAME SED_SCRIPT PORT: a copy of the site whose web.config SED_SCRIPT edits, on PORT.
    serve_copy() { cp -r src "$work/$1"; sed -i "$2" "$work/$1/web.config"; serve "$work/$1" "$3"; }
    serve_copy logo-site 's/key="CustomLogoFileName" value=""/key="CustomLogoFileName" value="custom-logo.png"/' 8081
    serve_copy no-logo-site '/key="CustomLogoFileName"/d' 8082
    MAIL_LOG=$work/mail.log dotnet test tests/AccountInvalid.Tests.vbproj
else
    echo "Serving http://127.0.0.1:8080/error/accountinvalid.aspx (Ctrl-C stops it)"
    wait
fi
