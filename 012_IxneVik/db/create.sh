#!/bin/sh
# Creates (anew: an existing one is dropped) the MariaDB database DBNAME for 012_IxneVik and loads
# schema.sql and seed.sql. DBNAME is the name stubs/ADODB opens: the .mdb file name in lower case
# (ixnevik for ...\DBM\IxneVik.mdb) or onregidb for the SQL Server catalog ONREGIDB.
# Client options (host, user, password) may be given in MARIADB_OPTS; by default root on the local socket.
set -e
DB=${1:?usage: create.sh DBNAME}
DIR=$(dirname "$0")
mariadb $MARIADB_OPTS -e "DROP DATABASE IF EXISTS \`$DB\`; CREATE DATABASE \`$DB\` CHARACTER SET utf8mb4"
mariadb $MARIADB_OPTS "$DB" < "$DIR/schema.sql"
mariadb $MARIADB_OPTS "$DB" < "$DIR/seed.sql"
