#!/bin/bash
# Builds the site, starts MariaDB, fastcgi-mono-server4 and nginx, and prints the page's address.
set -e
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/App.vbproj" -nologo -v quiet

service mariadb start > /dev/null
# Database and user as in the connection string of src/web.config.
mysql -e "CREATE DATABASE IF NOT EXISTS labdb; CREATE USER IF NOT EXISTS 'lab'@'localhost' IDENTIFIED BY 'lab';
    GRANT ALL ON labdb.* TO 'lab'@'localhost';"
mysql labdb < "$root/src/App_Data/Schema.sql"

pkill -f fastcgi-mono-server4 || true
nginx -p "$root/" -c conf/nginx.conf -s stop 2> /dev/null || true
export PATH="$root/stubs:$PATH" MONO_IOMAP=all
nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 > /tmp/labresult-mono.log 2>&1 &
sleep 1
nginx -p "$root/" -c conf/nginx.conf

url=http://127.0.0.1:8080/LabResult/ReagentStockNotification.aspx
for i in $(seq 60); do
    curl -sf -o /dev/null "$url" && break
    sleep 2
done
echo "$url"
