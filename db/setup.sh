#!/bin/sh
# Starts MariaDB when it is not running and creates the databases pds (the example's) and
# pds_test (the tests'), their user pds and the tables of schema.sql.
set -e
cd "$(dirname "$0")"
if ! mysqladmin ping >/dev/null 2>&1; then
  service mariadb start || service mysql start
fi
for db in pds pds_test; do
  mysql -e "CREATE DATABASE IF NOT EXISTS $db DEFAULT CHARSET utf8mb4"
  mysql "$db" < schema.sql
done
mysql -e "CREATE USER IF NOT EXISTS 'pds'@'localhost' IDENTIFIED BY 'pds';
  CREATE USER IF NOT EXISTS 'pds'@'127.0.0.1' IDENTIFIED BY 'pds';
  GRANT ALL ON pds.* TO 'pds'@'localhost', 'pds'@'127.0.0.1';
  GRANT ALL ON pds_test.* TO 'pds'@'localhost', 'pds'@'127.0.0.1';"
