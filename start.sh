#!/bin/bash
# Builds the page and starts MariaDB, fastcgi-mono-server4 and nginx, leaving the page at
# http://127.0.0.1:8080/LinkBuzzeBeePaymentCondition.aspx. Can be run again.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj

mysqladmin ping >/dev/null 2>&1 || service mariadb start
mysql -e "CREATE DATABASE IF NOT EXISTS pos;
	CREATE USER IF NOT EXISTS 'pos'@'127.0.0.1' IDENTIFIED BY 'pos';
	GRANT ALL ON pos.* TO 'pos'@'127.0.0.1';"
mysql pos < db/schema.sql

if [ -f /tmp/backend-fastcgi.pid ]; then kill "$(cat /tmp/backend-fastcgi.pid)" 2>/dev/null || true; sleep 1; fi
nohup fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > /tmp/backend-fastcgi.log 2>&1 &
echo $! > /tmp/backend-fastcgi.pid
nginx -p "$PWD/" -c nginx.conf -s reload 2>/dev/null || nginx -p "$PWD/" -c nginx.conf

# The first request compiles the page; wait for it.
for i in $(seq 60); do
	curl -sf -o /dev/null http://127.0.0.1:8080/LinkBuzzeBeePaymentCondition.aspx && exit 0
	sleep 2
done
echo "the page did not answer; see /tmp/backend-fastcgi.log" >&2
exit 1
