#!/bin/sh
# Starts MariaDB on 127.0.0.1 and loads db/schema.sql into icviewsmry (with db/sample.sql)
# and into icviewsmry_test (the tests' own), for the user that shell/App.config names.
# Run as root; safe to run again.
set -e
cd "$(dirname "$0")"
service mariadb start >/dev/null
for i in $(seq 30); do mysqladmin -uroot ping >/dev/null 2>&1 && break; sleep 1; done
for db in icviewsmry icviewsmry_test; do
  mysql -uroot <<SQL
CREATE DATABASE IF NOT EXISTS $db;
CREATE USER IF NOT EXISTS 'icview'@'127.0.0.1' IDENTIFIED BY 'icview';
GRANT ALL ON $db.* TO 'icview'@'127.0.0.1';
SQL
  mysql -uroot $db < schema.sql
done
mysql -uroot icviewsmry < sample.sql
