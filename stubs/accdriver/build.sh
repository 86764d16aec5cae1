#!/bin/sh
# Builds the stand-in for the Access ODBC driver (accdriver.c, handing on to the SQLite ODBC
# driver) into the folder given as $1 (default: <repo>/app/odbc) and writes odbcinst.ini there,
# registering it as "Microsoft Access Driver (*.mdb)". The program then needs ODBCSYSINI=<folder>.
#
# apt packages: gcc, unixodbc-dev (headers), unixodbc (libodbc.so.2, which Mono loads),
# libsqliteodbc (the SQLite ODBC driver); sqlite3 for the database (006_jpco/app/Data/DB/make-db.sh).
set -e
here=$(cd "$(dirname "$0")" && pwd)
out=${1:-$here/../../app/odbc}
mkdir -p "$out"
out=$(cd "$out" && pwd)
sqlite=/usr/lib/$(gcc -print-multiarch)/odbc/libsqlite3odbc.so
[ -f "$sqlite" ] || sqlite=$(dpkg -L libsqliteodbc 2>/dev/null | grep '/libsqlite3odbc\.so$' | head -n 1)
[ -f "$sqlite" ] || { echo "libsqlite3odbc.so not found: apt-get install libsqliteodbc" >&2; exit 1; }
# -Bsymbolic: the W functions call this library's own SQLColAttribute etc., not the driver manager's.
gcc -shared -fPIC -O2 -Wall -Wl,-Bsymbolic -DSQLITE_ODBC="\"$sqlite\"" -o "$out/accodbc.so" "$here/accdriver.c" -ldl -lpthread
cat > "$out/odbcinst.ini" <<INI
[Microsoft Access Driver (*.mdb)]
Description=Stand-in for the Access driver, handing on to the SQLite ODBC driver
Driver=$out/accodbc.so
INI
echo "built $out/accodbc.so; export ODBCSYSINI=$out"
