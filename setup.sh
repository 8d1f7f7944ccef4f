#!/usr/bin/env bash
# Prepares this machine for build, test and start: Mono, Xvfb, MariaDB, the database talnetro
# with its login, the plug-in's schema (src/sql) and the host stand-in's data (stubs/sql).
# Rerunnable: each run loads the schema and the sample data afresh.
set -euo pipefail
cd "$(dirname "$0")"
need=()
command -v mono >/dev/null || need+=(mono-complete)
command -v xvfb-run >/dev/null || need+=(xvfb)
command -v xauth >/dev/null || need+=(xauth)
[ -x /usr/sbin/mariadbd ] || need+=(mariadb-server)
if [ ${#need[@]} -gt 0 ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q
  apt-get install -y -q --no-install-recommends "${need[@]}"
fi
if ! mariadb-admin ping --silent >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mariadbd-safe >/dev/null 2>&1 &)
  for _ in $(seq 60); do mariadb-admin ping --silent >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb <<'SQL'
DROP DATABASE IF EXISTS talnetro;
CREATE DATABASE talnetro CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'talnetro'@'localhost' IDENTIFIED BY 'talnetro';
CREATE USER IF NOT EXISTS 'talnetro'@'127.0.0.1' IDENTIFIED BY 'talnetro';
GRANT ALL ON talnetro.* TO 'talnetro'@'localhost';
GRANT ALL ON talnetro.* TO 'talnetro'@'127.0.0.1';
GRANT ALL ON ish.* TO 'talnetro'@'localhost';
GRANT ALL ON ish.* TO 'talnetro'@'127.0.0.1';
SQL
# The host's tables first, as the plug-in's view reads them; the sample rows need both.
for f in stubs/sql/host.sql src/sql/talnetro.sql stubs/sql/sample.sql; do
  mariadb --default-character-set=utf8mb4 < "$f"
done
