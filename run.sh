#!/usr/bin/env bash
# Builds the site and runs it here: MariaDB stands in for SQL Server, Mono's FastCGI server behind nginx for IIS.
#   bash run.sh test    build, start the services, run the tests, stop the services
#   bash run.sh start   build, start the services and serve http://127.0.0.1:8080/FundTransfer.aspx until Ctrl-C
set -e
cd "$(dirname "$0")"
root=$PWD
missing=""
for package in mono-complete mono-fastcgi-server4 nginx-light mariadb-server; do
    dpkg -s $package >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
dotnet build src/App.vbproj -nologo -v:q

run=$(mktemp -d)
trap 'kill $(jobs -p) 2>/dev/null; wait; rm -rf "$run"' EXIT

mariadb-install-db --datadir=$run/db --user=root --auth-root-authentication-method=normal >/dev/null
mariadbd --datadir=$run/db --socket=$run/db.sock --port=3307 --bind-address=127.0.0.1 --user=root 2>$run/mariadb.log &
until mariadb-admin --socket=$run/db.sock -u root ping >/dev/null 2>&1; do sleep 0.5; done
mariadb --socket=$run/db.sock -u root < src/App_Data/schema.sql
mariadb --socket=$run/db.sock -u root < stubs/sample-data.sql

fastcgi-mono-server4 /applications=/:$root/src/ /socket=tcp:127.0.0.1:9000 >$run/fastcgi.log 2>&1 &
mkdir $run/nginx
cat > $run/nginx.conf <<NGINX
daemon off;
pid $run/nginx/nginx.pid;
error_log $run/nginx/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/nginx/body;
    fastcgi_temp_path $run/nginx/fastcgi;
    server {
        listen 127.0.0.1:8080;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME $root/src\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
NGINX
nginx -c $run/nginx.conf -p $run/nginx &
for i in $(seq 120); do
    curl -s -o /dev/null -m 60 http://127.0.0.1:8080/FundTransfer.aspx && break
    sleep 1
done

if [ "$1" = start ]; then
    echo "The site is at http://127.0.0.1:8080/FundTransfer.aspx (Ctrl-C stops it)"
    wait
else
    dotnet test tests -nologo
fi
