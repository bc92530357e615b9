#!/usr/bin/env bash
# Stand-in for the library's Oracle database server, which can't be had here: starts the
# PostgreSQL server on the image on 127.0.0.1, port 1521 as Query.vb names it, with the database
# "library", the role applib and the table lib_item that Query.vb reads and updates.
# Run again, it leaves a running server as it is.
set -e
dir=${INVENT_DB_DIR:-/tmp/inventoffline-db}
if [ ! -f "$dir/data/PG_VERSION" ]; then
  mkdir -p "$dir"
  chown postgres "$dir"
  runuser -u postgres -- initdb -D "$dir/data" -U postgres --auth-local=trust --auth-host=scram-sha-256 >/dev/null
  fresh=1
fi
if ! runuser -u postgres -- pg_ctl -D "$dir/data" status >/dev/null; then
  runuser -u postgres -- pg_ctl -D "$dir/data" -l "$dir/server.log" -w start \
    -o "-p 1521 -c listen_addresses=127.0.0.1 -k $dir" >/dev/null
fi
if [ -n "${fresh:-}" ]; then
  psql -q -h "$dir" -p 1521 -U postgres -v ON_ERROR_STOP=1 <<'SQL'
CREATE ROLE applib LOGIN PASSWORD '<password>';
CREATE DATABASE library OWNER applib;
\c library
CREATE TABLE lib_item (itemid varchar(20) PRIMARY KEY, barcode varchar(20),
  controlstatus integer NOT NULL DEFAULT 1, inventflag integer NOT NULL DEFAULT 0);
ALTER TABLE lib_item OWNER TO applib;
INSERT INTO lib_item (itemid, barcode, controlstatus) VALUES
  ('1001', 'B0001', 1), ('1002', 'B0002', 1), ('1003', 'B0003', 1),
  ('1004', 'B0004', 0), ('1005', NULL, 1);
SQL
fi
echo "library database on 127.0.0.1:1521"
