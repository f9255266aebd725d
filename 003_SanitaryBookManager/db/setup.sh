#!/bin/sh
# Prepares the local MariaDB for Sanitary Book Manager: starts the server with SSL and a packet size
# that lets a 25 MB file in, creates the accounts the code's connection strings name and loads
# schema.sql. Run as root on Debian with mariadb-server installed; running it again changes nothing.
set -e
DB_DIR=$(cd "$(dirname "$0")" && pwd)
SSL_DIR=/etc/mysql/sbm-ssl
CONF=/etc/mysql/mariadb.conf.d/90-sbm.cnf

# Self-signed certificate for the connections that ask for SslMode=Required.
if [ ! -f "$SSL_DIR/server-cert.pem" ]; then
    mkdir -p "$SSL_DIR"
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=127.0.0.1" \
        -keyout "$SSL_DIR/server-key.pem" -out "$SSL_DIR/server-cert.pem" 2>/dev/null
    chown -R mysql:mysql "$SSL_DIR"
fi

NEW_CONF=$(cat <<EOF
[mysqld]
max_allowed_packet = 64M
ssl_cert = $SSL_DIR/server-cert.pem
ssl_key = $SSL_DIR/server-key.pem
EOF
)
CHANGED=no
if [ "$(cat "$CONF" 2>/dev/null)" != "$NEW_CONF" ]; then
    printf '%s\n' "$NEW_CONF" > "$CONF"
    CHANGED=yes
fi

if mariadb-admin ping >/dev/null 2>&1; then
    [ "$CHANGED" = yes ] && service mariadb restart >/dev/null
else
    service mariadb start >/dev/null || (mysqld_safe >/dev/null 2>&1 &)
fi
i=0
until mariadb-admin ping >/dev/null 2>&1; do
    i=$((i + 1)); [ $i -gt 60 ] && { echo "MariaDB did not start" >&2; exit 1; }
    sleep 1
done

mariadb < "$DB_DIR/schema.sql"
# The tickets live only in the help desk's database (an earlier schema showed them through a view here).
mariadb -e "DROP VIEW IF EXISTS obvevan_healty_book.feedback_tickets"

mariadb <<'EOF'
-- Local mode (Module1.GetConnectionString): root with an empty password over TCP; the socket login stays.
ALTER USER root@localhost IDENTIFIED VIA mysql_native_password USING PASSWORD('') OR unix_socket;
-- Global database (Module1.GetConnectionString).
CREATE USER IF NOT EXISTS db_admin@'%';
ALTER USER db_admin@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
GRANT ALL PRIVILEGES ON obvevan_healty_book.* TO db_admin@'%';
-- Help desk (frmConfirm, password <db_password>) and the connectivity probe (Dashboard, <password>).
CREATE USER IF NOT EXISTS '<db_user>'@'%';
ALTER USER '<db_user>'@'%' IDENTIFIED VIA mysql_native_password USING PASSWORD('<db_password>')
    OR mysql_native_password USING PASSWORD('<password>');
GRANT ALL PRIVILEGES ON dzigalor_healty_book.* TO '<db_user>'@'%';
FLUSH PRIVILEGES;
EOF
echo "MariaDB ready: obvevan_healty_book, dzigalor_healty_book"
