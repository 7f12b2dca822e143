#!/bin/sh
# Stand-in for the Access database files: makes MyGprs.mdb and IdTable.mdb (SQLite files, read by
# the OleDb stand-in) in the folder given, from the texts in src/Files/Database. Files already
# there are kept. Needs the sqlite3 command (Debian package sqlite3).
set -e
dir=${1:?usage: mkdb.sh <folder>}
src=$(cd "$(dirname "$0")/../../src/Files/Database" && pwd)
mkdir -p "$dir"
for db in MyGprs IdTable; do
    if [ ! -e "$dir/$db.mdb" ]; then
        rm -f "$dir/$db.mdb.tmp"
        sqlite3 "$dir/$db.mdb.tmp" < "$src/$db.sql"
        mv "$dir/$db.mdb.tmp" "$dir/$db.mdb"
    fi
done
