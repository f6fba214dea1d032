#!/bin/bash
# Builds everything and runs all tests: starts MariaDB, the SQL Server stand-in, the document server and
# printer, and Xvfb when they are not running, loads the schema into a fresh test database, and stops what it started.
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
if [ -z "$DISPLAY" ]; then
  Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  xvfb=$!
  export DISPLAY=:97
fi
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null && echo 1; }
sql=$(up 14330) docs=$(up 18089)
stop() {
  [ -n "$docs" ] || bash stubs/Documents/services.sh stop
  [ -n "$sql" ] || bash stubs/SqlServer/services.sh stop
  [ -n "$xvfb" ] && kill $xvfb
}
trap stop EXIT
bash stubs/SqlServer/services.sh start selralio_test || exit 1
bash stubs/Documents/services.sh start || exit 1
rc=0
dotnet test 002_IxlaZo/tests/IxlaZo.Tests.csproj -nologo || rc=1
dotnet test 001_SELRALIO/tests/SELRALIO.Tests.vbproj -nologo || rc=1
exit $rc
