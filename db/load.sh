#!/usr/bin/env bash
# Starts MariaDB on 127.0.0.1 if it is not running, then runs db/*.sql in name order, once into the program's
# databases and once more into the tests' own (the same names ending in _testes, which the test project's
# settings name), so that the tests never write into what the program shows; the tests' own start afresh each time.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
if ! mysqladmin ping --silent 2>/dev/null; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld 2>/dev/null || true
  (mysqld_safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for _ in $(seq 1 60); do mysqladmin ping --silent 2>/dev/null && break; sleep 1; done
fi
for d in $(mysql -N -e "SELECT schema_name FROM information_schema.schemata WHERE schema_name LIKE '%\\_testes'"); do
  mysql -e "DROP DATABASE \`$d\`"
done
for sufixo in "" _testes; do
  for f in "$here"/*.sql; do
    sed -E "s/^(USE|CREATE DATABASE IF NOT EXISTS) +([A-Za-z0-9_]+)/\1 \2$sufixo/I" "$f" | mysql
  done
done
