#!/bin/sh
# Installs what the program and its tests need (Debian), starts the Firebird 3 server and creates
# the sample database ZENVAVEX and its user ZENVA (password ZENVAPW), with the views of
# 002_ZenvaVexDatabase/sql/views.sql.  With the argument "test" it also creates the test database
# ZENVATEST again from nothing.
set -e
cd "$(dirname "$0")/.."
SUDO=; [ "$(id -u)" = 0 ] || SUDO=sudo
PACKAGES="mono-complete xvfb xauth x11-utils fonts-ipafont-gothic firebird3.0-server firebird3.0-utils"
if ! dpkg -s $PACKAGES >/dev/null 2>&1; then
    $SUDO apt-get update
    $SUDO env DEBIAN_FRONTEND=noninteractive apt-get install -y $PACKAGES
fi
if ! command -v dotnet >/dev/null; then
    echo "the .NET SDK (dotnet) is needed to build" >&2; exit 1
fi

# Without systemd the package's init script starts it: fbguard -daemon -forever, on localhost:3050.
if ! pidof firebird >/dev/null; then
    $SUDO /etc/init.d/firebird3.0 start
    for i in 1 2 3 4 5 6 7 8 9 10; do pidof firebird >/dev/null && break; sleep 1; done
    sleep 1
fi
. /etc/firebird/3.0/SYSDBA.password
DATA=/var/lib/firebird/3.0/data
CONF=/etc/firebird/3.0/databases.conf

# mk_db ALIAS FILE: the alias, the database with the views, and a sample table owned by ZENVA.
mk_db() {
    # The server reads databases.conf again only when its time changes, which counts whole seconds.
    grep -q "^$1 " $CONF || { sleep 1; echo "$1 = $DATA/$2" | $SUDO tee -a $CONF >/dev/null; }
    echo "CREATE DATABASE 'localhost:$1' DEFAULT CHARACTER SET SJIS_0208;
          CREATE OR ALTER USER ZENVA PASSWORD 'ZENVAPW'; COMMIT;
          GRANT CREATE TABLE TO USER ZENVA; COMMIT;" |
        isql-fb -q -b -user "$ISC_USER" -password "$ISC_PASSWORD"
    isql-fb -q -b -user "$ISC_USER" -password "$ISC_PASSWORD" "localhost:$1" -i 002_ZenvaVexDatabase/sql/views.sql
    isql-fb -q -b -ch UTF8 -user ZENVA -password ZENVAPW "localhost:$1" <<'SQL'
CREATE TABLE SAMPLE_ITEM (ID INTEGER NOT NULL PRIMARY KEY, NAME VARCHAR(40), PRICE NUMERIC(9,2));
INSERT INTO SAMPLE_ITEM VALUES (1, 'りんご', 120);
INSERT INTO SAMPLE_ITEM VALUES (2, 'みかん "特選"', 80.5);
INSERT INTO SAMPLE_ITEM VALUES (3, 'ぶどう, 巨峰', 500);
COMMIT;
SQL
}

[ -e $DATA/zenvavex.fdb ] || mk_db ZENVAVEX zenvavex.fdb
if [ "$1" = test ]; then
    $SUDO rm -f $DATA/zenvatest.fdb
    mk_db ZENVATEST zenvatest.fdb
fi
