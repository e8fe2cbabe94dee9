#!/usr/bin/env bash
# Stand-in for the ERP's SQL Server database: starts Debian's MariaDB on 127.0.0.1:3306 with its own
# data folder (ERP_DATA, /tmp/welnofen-erp by default), creates the database and user that
# src/App.config names and loads erp.sql. Safe to run twice: stored rows are kept.
set -e
here=$(cd "$(dirname "$0")" && pwd)
dir=${ERP_DATA:-/tmp/welnofen-erp}
sock=$dir/mysqld.sock
if ! mariadb-admin --socket="$sock" ping >/dev/null 2>&1; then
  [ -d "$dir/mysql" ] || mariadb-install-db --user=root --datadir="$dir" >/dev/null
  (setsid mariadbd --user=root --datadir="$dir" --socket="$sock" --bind-address=127.0.0.1 --port=3306 \
    --pid-file="$dir/mariadb.pid" --log-error="$dir/error.log" >/dev/null 2>&1 &)
  for i in $(seq 60); do mariadb-admin --socket="$sock" ping >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb --socket="$sock" -e "CREATE DATABASE IF NOT EXISTS welnofen;
  CREATE USER IF NOT EXISTS 'welnofen'@'127.0.0.1' IDENTIFIED BY 'welnofen';
  GRANT ALL ON welnofen.* TO 'welnofen'@'127.0.0.1';"
mariadb --socket="$sock" welnofen < "$here/erp.sql"
echo "ERP database on 127.0.0.1:3306 (mariadb --socket=$sock welnofen)"
