#!/bin/sh
# Stand-in for the Access database files: makes MyGprs.mdb and IdTable.mdb (SQLite files, read by
# the OleDb stand-in) in the folder given, from the texts in src/Files/Database (IdTable's rows from CodiceIDP.txt). Files already
# there are kept. Needs the sqlite3 command (Debian package sqlite3).
set -e
dir=${1:?usage: mkdb.sh <folder>}
src=$(cd "$(dirname "$0")/../../src/Files/Database" && pwd)
mkdir -p "$dir"
for db in MyGprs IdTable; do
    if [ ! -e "$dir/$db.mdb" ]; then
        rm -f "$dir/$db.mdb.tmp"
        sqlite3 "$dir/$db.mdb.tmp" < "$src/$db.sql"
        if [ $db = IdTable ]; then
            sqlite3 -separator "$(printf '\t')" "$dir/$db.mdb.tmp" ".import '$src/CodiceIDP.txt' CodiceIDP"
        fi
        mv "$dir/$db.mdb.tmp" "$dir/$db.mdb"
    fi
done
