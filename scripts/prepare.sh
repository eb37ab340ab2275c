#!/usr/bin/env bash
# Prepares this machine for the program: installs Mono, MariaDB and Xvfb where missing, runs MariaDB
# with lower_case_table_names=1, creates database and user, and loads src/sql/schema.sql where the
# tables are missing. Usage: scripts/prepare.sh DATABASE USER PASSWORD [fresh]
# ("fresh" drops the database first: the tests start on an empty one).
set -euo pipefail
db=$1 user=$2 pass=$3 fresh=${4:-}
here=$(cd "$(dirname "$0")/.." && pwd)

missing=()
for p in mono-complete mariadb-server xvfb; do
  dpkg -s "$p" >/dev/null 2>&1 || missing+=("$p")
done
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update -q
  DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${missing[@]}"
fi

conf=/etc/mysql/mariadb.conf.d/99-intrasell.cnf
if [ ! -f "$conf" ]; then
  printf '[mysqld]\nlower_case_table_names=1\n' > "$conf"
  service mariadb stop >/dev/null 2>&1 || true
fi
if [ "$(mariadb -N -e 'select @@lower_case_table_names' 2>/dev/null)" != "1" ]; then
  service mariadb restart
fi

[ "$fresh" = fresh ] && mariadb -e "DROP DATABASE IF EXISTS \`$db\`"
mariadb <<SQL
CREATE DATABASE IF NOT EXISTS \`$db\` CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS '$user'@'localhost' IDENTIFIED BY '$pass';
CREATE USER IF NOT EXISTS '$user'@'127.0.0.1' IDENTIFIED BY '$pass';
GRANT ALL ON \`$db\`.* TO '$user'@'localhost';
GRANT ALL ON \`$db\`.* TO '$user'@'127.0.0.1';
SQL
if [ -z "$(mariadb -N "$db" -e "show tables like 'buchkassabuch'")" ]; then
  mariadb "$db" < "$here/src/sql/schema.sql"
fi
