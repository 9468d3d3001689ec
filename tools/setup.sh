#!/bin/bash
# Installs what the program and its tests need (Mono, Xvfb, MariaDB from Debian's packages),
# starts MariaDB on 127.0.0.1 (it stands in for SQL Server), and loads a fresh database dbo:
# src/SQL/*.sql in name order, then stubs/*.sql.
set -e
cd "$(dirname "$0")/.."
need=""
command -v mono >/dev/null || need="$need mono-devel"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
command -v mariadbd-safe >/dev/null || need="$need mariadb-server"
if [ -n "$need" ]; then
  apt-get update -q
  DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
fi
if ! mariadb-admin ping -h127.0.0.1 --silent 2>/dev/null; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (setsid mariadbd-safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for i in $(seq 60); do mariadb-admin ping -h127.0.0.1 --silent 2>/dev/null && break; sleep 1; done
fi
mariadb -uroot <<'SQL'
DROP DATABASE IF EXISTS dbo;
CREATE DATABASE dbo CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci;
CREATE USER IF NOT EXISTS 's00danhmuc'@'127.0.0.1' IDENTIFIED BY 's00danhmuc';
GRANT ALL ON dbo.* TO 's00danhmuc'@'127.0.0.1';
SQL
for f in src/SQL/*.sql stubs/*.sql; do
  [ -f "$f" ] && mariadb -uroot --default-character-set=utf8mb4 dbo < "$f"
done
echo "MariaDB is up on 127.0.0.1 with the database dbo"
