#!/bin/bash
# Starts the stand-in services that Smartstock reaches, unless they are running: the forum database
# (Debian's MariaDB, filled from stubs/forum.sql) and the web stand-in (stubs/webserver, serving
# stubs/data on 127.0.0.1:8088).
set -e
cd "$(dirname "$0")"
mysqladmin ping --silent >/dev/null 2>&1 || service mariadb start >/dev/null
mysql < forum.sql
if ! curl -s -o /dev/null http://127.0.0.1:8088/; then
  dotnet build -v q webserver >/dev/null
  nohup mono webserver/bin/Debug/net48/webserver.exe data >/dev/null 2>&1 &
  for i in $(seq 30); do curl -s -o /dev/null http://127.0.0.1:8088/ && break; sleep 1; done
fi
