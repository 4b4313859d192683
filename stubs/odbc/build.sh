#!/bin/sh
# Builds the stand-in for the Microsoft Access ODBC driver (access_odbc.c, handing on to
# Debian's libsqliteodbc) as access_odbc.so in this folder, and writes odbcinst.ini here,
# registering it as "Microsoft Access Driver (*.mdb)". The ini holds the absolute path of
# the .so, so it is written here, not tracked. Run programs with ODBCSYSINI=<this folder>.
# Needs: gcc, unixodbc-dev, libsqliteodbc.
set -e
here=$(cd "$(dirname "$0")" && pwd)
lib=$(dpkg -L libsqliteodbc | grep '/libsqlite3odbc\.so$')
dir=$(dirname "$lib")

gcc -shared -fPIC -O2 -Wall -o "$here/access_odbc.so" "$here/access_odbc.c" \
    -DSQLITEODBC_LIB="\"$lib\"" \
    -Wl,--no-as-needed -L"$dir" -lsqlite3odbc -Wl,-rpath,"$dir" -ldl

cat > "$here/odbcinst.ini" <<INI
[Microsoft Access Driver (*.mdb)]
Description = Access driver stand-in (SQLite files through libsqliteodbc)
Driver = $here/access_odbc.so
INI
