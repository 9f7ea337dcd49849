#!/bin/bash
# Starts MariaDB on 127.0.0.1:3306 as the program expects it (README's start and .ci/run use this),
# with the program's database user; the data folder is made on the first run.
set -e
D=${MARIADB_DIR:-$(cd "$(dirname "$0")" && pwd)/.mariadb}
if ! mariadb-admin --socket="$D/mysqld.sock" ping >/dev/null 2>&1; then
  if [ ! -d "$D/mysql" ]; then
    mkdir -p "$D"
    mariadb-install-db --user=mysql --datadir="$D" --lower-case-table-names=1 >/dev/null
  fi
  chown -R mysql "$D"
  mysqld --user=mysql --datadir="$D" --socket="$D/mysqld.sock" --port=3306 --bind-address=127.0.0.1 \
    --lower-case-table-names=1 >"$D/mysqld.err" 2>&1 &
  for i in $(seq 60); do mariadb-admin --socket="$D/mysqld.sock" ping >/dev/null 2>&1 && break; sleep 1; done
fi
# The user of My.Settings.id_usu, with the password literal of Form1.Arranque.vb.
for h in localhost %; do
  mariadb --socket="$D/mysqld.sock" -e "CREATE USER IF NOT EXISTS 'jalsania'@'$h' IDENTIFIED BY 'YOUR_DB_PASSWORD';
    GRANT ALL ON \`velnenix_VELTEVIK_Retail_NET\`.* TO 'jalsania'@'$h';"
done
