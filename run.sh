#!/bin/bash
# Builds, tests and starts the programs. Everything runs from one data folder (data/), where the
# programs' Windows paths (c:\cyretiaServer\...) are plain file names, beside the SQL Server
# stand-in (stubs/SqlServer) and its MariaDB.
#   ./run.sh test      build everything and run the tests (starts and stops the services itself)
#   ./run.sh 4clock    the clocking manager console
set -u
ROOT=$(cd "$(dirname "$0")" && pwd)
DATA=${DATA:-$ROOT/data}
PORT=${SQLPORT:-14330}
export LANG=en_US.UTF-8 LC_ALL=en_US.UTF-8
mkdir -p "$DATA"

# An ODBC data source as Mono keeps the registry: HKCU\Software\ODBC\odbc.ini\<name>.
dsn() {
  local dir="$HOME/.mono/registry/CurrentUser/software/odbc/odbc.ini/$1"
  mkdir -p "$dir"
  printf '<values>\n<value name="Server" type="string">127.0.0.1,%s</value>\n<value name="Database" type="string">%s</value>\n<value name="UserName" type="string">sa</value>\n<value name="Password" type="string">sa</value>\n</values>\n' "$PORT" "$2" > "$dir/values.xml"
}

services() {
  bash "$ROOT/stubs/SqlServer/sqlserver.sh" start "$DATA" "$PORT" || exit 1
  trap 'bash "$ROOT/stubs/SqlServer/sqlserver.sh" stop "$DATA"' EXIT
  dsn cyretia cyretia
  mono "$ROOT/stubs/SqlServer/bin/Debug/SqlServer.exe" --apply cyretia "$ROOT/001_4CLOCK/sql/cyretia.sql" "$PORT" || exit 1
}

case "${1:-}" in
  test)
    dotnet build "$ROOT/stubs/SqlServer/SqlServer.vbproj" -v q -nologo || exit 1
    dotnet build "$ROOT/tests/Tests.vbproj" -v q -nologo || exit 1
    services
    cd "$DATA" && xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test "$ROOT/tests/Tests.vbproj" --no-build
    ;;
  4clock)
    dotnet build "$ROOT/stubs/SqlServer/SqlServer.vbproj" -v q -nologo || exit 1
    dotnet build "$ROOT/001_4CLOCK/src/4CLOCK.vbproj" -v q -nologo || exit 1
    services
    cd "$DATA" && mono "$ROOT/001_4CLOCK/src/bin/Debug/4CLOCK.exe"
    ;;
  *) sed -n '2,8p' "$0"; exit 2 ;;
esac
