#!/usr/bin/env bash
# Installs what is missing (Mono with libgdiplus, Xvfb, MariaDB), starts MariaDB, creates the
# database named by $1 with the user intrasell and loads db/schema.sql into it.
set -euo pipefail
db="${1:-intrasell}"
root="$(cd "$(dirname "$0")/.." && pwd)"

if ! command -v mono >/dev/null || ! command -v Xvfb >/dev/null || ! command -v mariadbd >/dev/null \
   || ! dpkg -s libgdiplus >/dev/null 2>&1; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete libgdiplus xvfb mariadb-server >/dev/null
fi

# Table names as the program writes them, in any case (as on Windows).
conf=/etc/mysql/mariadb.conf.d/99-intrasell.cnf
if [ ! -f "$conf" ]; then
  printf '[mysqld]\nlower_case_table_names=1\n' > "$conf"
  service mariadb stop >/dev/null 2>&1 || true
fi

if ! mysqladmin ping --silent >/dev/null 2>&1; then
  service mariadb start >/dev/null || (mysqld_safe >/dev/null 2>&1 &)
  for _ in $(seq 1 30); do mysqladmin ping --silent >/dev/null 2>&1 && break; sleep 1; done
fi

mysql -uroot <<SQL
CREATE DATABASE IF NOT EXISTS \`$db\` CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'intrasell'@'localhost' IDENTIFIED BY 'intrasell';
CREATE USER IF NOT EXISTS 'intrasell'@'127.0.0.1' IDENTIFIED BY 'intrasell';
GRANT ALL ON \`$db\`.* TO 'intrasell'@'localhost';
GRANT ALL ON \`$db\`.* TO 'intrasell'@'127.0.0.1';
SQL
mysql -uroot "$db" < "$root/db/schema.sql"
