#!/bin/bash
# Starts the program as a user would: builds it, starts what it needs (MariaDB and the SQL Server
# stand-in, the schema loaded once; the document server and printer), runs it with mono on the user's display, then stops what it started.
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build 001_SELRALIO/src/SELRALIO.vbproj -nologo -v q || exit 1
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null && echo 1; }
sql=$(up 14330) docs=$(up 18089)
bash stubs/SqlServer/services.sh start || exit 1
mariadb -h127.0.0.1 -P33306 -uselralio -pselralio -e 'use selralio' 2>/dev/null ||
  bash stubs/SqlServer/services.sh start selralio || exit 1
bash stubs/Documents/services.sh start || exit 1
mono 001_SELRALIO/src/bin/Debug/net48/SELRALIO.exe "$@"
[ -n "$docs" ] || bash stubs/Documents/services.sh stop
[ -n "$sql" ] || bash stubs/SqlServer/services.sh stop
