#!/bin/bash
# Starts MariaDB on 127.0.0.1:3306 (no systemd needed), sets root to an empty password and
# (re)loads the ZALLALIA databases: DORVANEX_USERS, DEMO_MARKET, DEMO_JAPAN, DORVANEX_GENERIC_TBLS.
# Run as root on Debian; --install first installs the packages. Safe to rerun.
set -e
cd "$(dirname "$0")"

# --install: the Debian packages the project needs (Mono, GDI+, Xvfb, MariaDB).
if [ "${1:-}" = "--install" ]; then
  pkgs="mono-complete libgdiplus xvfb xauth mariadb-server"
  if ! dpkg -s $pkgs >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $pkgs >/dev/null
  fi
fi

# Server settings the program needs: mixed-case table names (OUTL/outl/Outl), permissive sql_mode.
CNF=/etc/mysql/mariadb.conf.d/99-zallalia.cnf
cat > "$CNF" <<'EOF'
[mysqld]
bind-address = 127.0.0.1
port = 3306
lower_case_table_names = 1
sql_mode = ''
character-set-server = utf8mb4
collation-server = utf8mb4_general_ci
max_allowed_packet = 64M
EOF

ask() { mysql --protocol=tcp -h127.0.0.1 -P3306 -uroot "$@"; }
asksock() { mysql -uroot "$@"; }
up() { mysqladmin --protocol=tcp -h127.0.0.1 -P3306 -uroot ping >/dev/null 2>&1 || mysqladmin -uroot ping >/dev/null 2>&1; }

# A server started before the settings above (lower_case_table_names) is restarted.
if up; then
  lc=$( (ask -N -e "select @@lower_case_table_names" || asksock -N -e "select @@lower_case_table_names") 2>/dev/null )
  if [ "$lc" != "1" ]; then
    echo "restarting MariaDB to apply lower_case_table_names=1"
    service mariadb stop >/dev/null 2>&1 || mysqladmin -uroot shutdown || true
    for i in $(seq 1 30); do up || break; sleep 1; done
  fi
fi

if ! up; then
  [ -d /var/lib/mysql/mysql ] || mariadb-install-db --user=mysql --datadir=/var/lib/mysql >/dev/null
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  service mariadb start >/dev/null 2>&1 || (mysqld_safe >/dev/null 2>&1 &)
  for i in $(seq 1 60); do up && break; sleep 1; done
  up || { echo "MariaDB did not start" >&2; exit 1; }
fi

# root: mysql_native_password with an empty password, over TCP and the socket.
SQL="ALTER USER 'root'@'localhost' IDENTIFIED VIA mysql_native_password USING PASSWORD('');
CREATE USER IF NOT EXISTS 'root'@'127.0.0.1' IDENTIFIED VIA mysql_native_password USING PASSWORD('');
GRANT ALL PRIVILEGES ON *.* TO 'root'@'127.0.0.1' WITH GRANT OPTION;
-- The demo market's own account (INFO_ row: UID_ dorvanex, PWD_ EncriptarStr('dorvanex')).
CREATE USER IF NOT EXISTS 'dorvanex'@'127.0.0.1' IDENTIFIED VIA mysql_native_password USING PASSWORD('dorvanex');
CREATE USER IF NOT EXISTS 'dorvanex'@'localhost' IDENTIFIED VIA mysql_native_password USING PASSWORD('dorvanex');
GRANT ALL PRIVILEGES ON *.* TO 'dorvanex'@'127.0.0.1';
GRANT ALL PRIVILEGES ON *.* TO 'dorvanex'@'localhost';
-- Web mode (BD.INI1, gServer 1) signs in to DORVANEX_USERS with the account the code names; its server setting points here.
CREATE USER IF NOT EXISTS 'DORVANEX_REMOTE'@'127.0.0.1' IDENTIFIED VIA mysql_native_password USING PASSWORD('<DB_PASSWORD>');
CREATE USER IF NOT EXISTS 'DORVANEX_REMOTE'@'localhost' IDENTIFIED VIA mysql_native_password USING PASSWORD('<DB_PASSWORD>');
GRANT ALL PRIVILEGES ON *.* TO 'DORVANEX_REMOTE'@'127.0.0.1';
GRANT ALL PRIVILEGES ON *.* TO 'DORVANEX_REMOTE'@'localhost';
-- The outlet sync (clsSync) reaches the online copy with the account it names; its server setting points here too.
CREATE USER IF NOT EXISTS 'sync_user'@'127.0.0.1' IDENTIFIED VIA mysql_native_password USING PASSWORD('YOUR_PASSWORD');
GRANT ALL PRIVILEGES ON *.* TO 'sync_user'@'127.0.0.1';
SET GLOBAL sql_mode='';
FLUSH PRIVILEGES;"
asksock -e "$SQL" 2>/dev/null || ask -e "$SQL"

ask < schema_users.sql
ask < schema_model.sql
# DEMO_JAPAN, a JPCST market for the local-server (Japanese survey) path: the model part of the schema again, under its name.
sed -n '/^DROP DATABASE IF EXISTS DEMO_MARKET/,$p' schema_model.sql | sed 's/DEMO_MARKET/DEMO_JAPAN/g' | ask
ask < seed.sql
# The photo folder the seed's SETTINGS and preferences name: blank placeholder photos of outlet 1 (front, "A"; layout, "L",
# 900x750 so that frm1P_SinGNV_1's largest crop fits in it; gzip-compressed here).
mkdir -p /var/lib/zallalia/photos
echo '/9j/4AAQSkZJRgABAQAAAQABAAD/2wBDABALDA4MChAODQ4SERATGCgaGBYWGDEjJR0oOjM9PDkzODdASFxOQERXRTc4UG1RV19iZ2hnPk1xeXBkeFxlZ2P/wAALCAAwAEABAREA/8QAFQABAQAAAAAAAAAAAAAAAAAAAAb/xAAUEAEAAAAAAAAAAAAAAAAAAAAA/9oACAEBAAA/AKgAAAAAAAAAAAAAAAH/2Q==' | base64 -d > /var/lib/zallalia/photos/1A.JPG
echo 'H4sIAAAAAAACA/t/4/8DBgEvN083BkZGBgZGIGT4f5vBmUGAm4ePh0uAj5dPSFBAWEJDSkJMTMJQWVVWw8rY1sbS2MLcwSPGz8El3NXcIiA3MDw+KT0j3c63sLIgpSImNT35/wEGbg6md8wtjIyCDP+PMIiCzUcBbEBhEQF0UYb/txg4QGrtGVYwjIJRMApGwSgYBaNgFIyCUUA9IP//JgBxZThIAAsAAA==' | base64 -d | gunzip > /var/lib/zallalia/photos/1L.JPG
echo "MariaDB ready on 127.0.0.1:3306 (root, empty password); databases loaded."
