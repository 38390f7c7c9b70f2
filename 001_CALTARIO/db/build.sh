#!/usr/bin/env bash
# Builds the program's databases from the schema files beside this script, as the installer leaves
# them in C:\CALTARIO\SaraBackUpData: build.sh <folder> writes <folder>/<name>.mdb (SQLite files,
# opened through stubs/OleDb) for each <name>.sql, and SaraKeiriA … SaraKeiriS from SaraKeiri.sql; and
# sarajiinlist.xml, the temple list MDBcheck also copies (no code here reads it: an empty list).
# Needs Debian's sqlite3.
set -eu
out=${1:?usage: build.sh <folder>}
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$out"
for sql in "$here"/*.sql; do
  name=$(basename "$sql" .sql)
  rm -f "$out/$name.mdb"
  # A Jet Yes/No column holds No when nothing, or Null, is written to it.
  sed -E 's/ YESNO(,?)$/ YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0\1/' "$sql" | sqlite3 -bail "$out/$name.mdb"
done
for x in A B C D E F G H I J K L M N O P Q R S; do
  cp "$out/SaraKeiri.mdb" "$out/SaraKeiri$x.mdb"
done
cp "$here/sarajiinlist.xml" "$out/"
