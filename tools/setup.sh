#!/usr/bin/env bash
# Installs what Monitor needs and is missing (Debian's mono-complete, mariadb-server, xvfb, xauth), then
# starts a local MariaDB with lower_case_table_names=1 when none runs and creates the plaza
# database of src/Conexion.XML (database, user and password "monitor") from src/schema.sql.
set -euo pipefail
cd "$(dirname "$0")/.."
mkdir -p /etc/mysql/mariadb.conf.d
printf '[mysqld]\nlower_case_table_names=1\n' > /etc/mysql/mariadb.conf.d/99-monitor.cnf
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v mariadbd >/dev/null || need+=(mariadb-server)
command -v xvfb-run >/dev/null && command -v xauth >/dev/null || need+=(xvfb xauth)
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
if [ "$(mariadb -N -e 'SELECT @@lower_case_table_names' 2>/dev/null)" != 1 ]; then
  service mariadb stop >/dev/null 2>&1 || true
  service mariadb start >/dev/null
fi
if ! mariadb -e 'USE monitor' 2>/dev/null; then
  mariadb -e "CREATE DATABASE monitor;
    CREATE USER IF NOT EXISTS 'monitor'@'localhost' IDENTIFIED BY 'monitor';
    CREATE USER IF NOT EXISTS 'monitor'@'127.0.0.1' IDENTIFIED BY 'monitor';
    GRANT ALL ON monitor.* TO 'monitor'@'localhost';
    GRANT ALL ON monitor.* TO 'monitor'@'127.0.0.1';"
  mariadb monitor < src/schema.sql
fi
