#!/bin/bash
# Builds, tests and starts the programs. Everything runs from one data folder (data/), where the
# programs' Windows paths (c:\cyretiaServer\...) are plain file names, beside the SQL Server
# stand-in (stubs/SqlServer) and its MariaDB.
#   ./run.sh test      build everything and run the tests in data/test/ (starts and stops the services itself;
#                      more arguments go to dotnet test, e.g. --filter PayEmployeeTests)
#   ./run.sh 4clock    the clocking manager console
#   ./run.sh pay       the payroll program (its licence check asks the licence server stand-in, which refuses)
#   ./run.sh selnedex  the restore tool (a server PC: C:\DALRAZOServer\SqlData, unrar and cmd.exe stand-ins)
set -u
ROOT=$(cd "$(dirname "$0")" && pwd)
DATA=${DATA:-$ROOT/data}
export SQLSERVER_PORT=${SQLSERVER_PORT:-1433}
PORT=$SQLSERVER_PORT
export LICENCE_PORT=${LICENCE_PORT:-$((PORT + 2))}
SMTP_PORT=${SMTP_PORT:-$((PORT + 3))}
export LANG=en_US.UTF-8
mkdir -p "$DATA"

# An ODBC data source as Mono keeps the registry: HKCU\Software\ODBC\odbc.ini\<name>.
dsn() {
  local dir="$HOME/.mono/registry/CurrentUser/software/odbc/odbc.ini/${1,,}"
  mkdir -p "$dir"
  local server=127.0.0.1,$PORT
  [ "$PORT" = 1433 ] && server=.   # the server on this PC, as the programs expect it
  printf '<values>\n<value name="Server" type="string">%s</value>\n<value name="Database" type="string">%s</value>\n<value name="UserName" type="string">sa</value>\n<value name="Password" type="string">sa</value>\n</values>\n' "$server" "$2" > "$dir/values.xml"
}

services() {
  bash "$ROOT/stubs/SqlServer/sqlserver.sh" start "$DATA" || exit 1
  trap 'bash "$ROOT/stubs/SqlServer/sqlserver.sh" stop "$DATA"; [ -z "${LPID:-}" ] || kill $LPID; [ -z "${MPID:-}" ] || kill $MPID' EXIT
  schema cyretia "$ROOT/001_4CLOCK/sql/cyretia.sql"
  schema 4PAY "$ROOT/002_pay/sql/4PAY.sql"
}

# The licence server stand-in (stubs/LicenseServer, its log in LICENCE_LOG), also the update server with the upgrade
# stand-in (stubs/4PAYSQLEXEUpgrades) in its folder data/4POSUpdate, and the payroll program's settings (pay.exe.config
# in folder $1) pointed at it.
licence() {
  export LICENCE_LOG=$DATA/licence.log
  mkdir -p "$DATA/4POSUpdate" && cp "$ROOT/stubs/4PAYSQLEXEUpgrades/bin/Debug/4PAYSQLEXEUpgrades.exe" "$DATA/4POSUpdate/"
  mono "$ROOT/stubs/LicenseServer/bin/Debug/LicenseServer.exe" "$LICENCE_PORT" "$DATA/4POSUpdate" >>"$LICENCE_LOG" 2>&1 & LPID=$!
  sed -i "s#http://127.0.0.1:[0-9]*/#http://127.0.0.1:$LICENCE_PORT/#" "$1/pay.exe.config"
}

# The letter templates (002_pay/templates) in folder $1: one copy each, c:\4PayServer\<name>, which the other names
# that the code gives it (C:\4PayServer\, C:\4PAYSERVER\, one file on Windows) link to. An edited copy is kept.
templates() {
  for f in "$ROOT"/002_pay/templates/*.txt; do
    [ -e "$1/c:\\4PayServer\\${f##*/}" ] || cp "$f" "$1/c:\\4PayServer\\${f##*/}"
    for d in 'C:\4PayServer\' 'C:\4PAYSERVER\'; do ln -sfn "c:\\4PayServer\\${f##*/}" "$1/$d${f##*/}"; done
  done
}

# A database is made from its schema once, when it is new.
schema() {
  dsn "$1" "$1"
  [ -e "$DATA/mariadb/$1.created" ] && return
  bash "$ROOT/stubs/SqlServer/sqlserver.sh" apply "$DATA" "$1" "$2" && touch "$DATA/mariadb/$1.created" || exit 1
}

case "${1:-}" in
  test)
    DATA=$DATA/test && mkdir -p "$DATA"   # a data folder of the tests' own: they empty and rewrite tables
    dotnet build "$ROOT/stubs/SqlServer/SqlServer.vbproj" -v q -nologo || exit 1
    dotnet build "$ROOT/stubs/LicenseServer/LicenseServer.vbproj" -v q -nologo || exit 1
    dotnet build "$ROOT/stubs/SmtpServer/SmtpServer.vbproj" -v q -nologo || exit 1
    dotnet build "$ROOT/tests/Tests.vbproj" -v q -nologo || exit 1
    services
    licence "$ROOT/tests/bin/Debug"
    templates "$ROOT/tests/bin/Debug"
    cd "$DATA" && timeout 2400 xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test "$ROOT/tests/Tests.vbproj" --no-build "${@:2}"
    ;;
  4clock)
    dotnet build "$ROOT/stubs/SqlServer/SqlServer.vbproj" -v q -nologo || exit 1
    dotnet build "$ROOT/001_4CLOCK/src/4CLOCK.vbproj" -v q -nologo || exit 1
    services
    cd "$DATA" && mono "$ROOT/001_4CLOCK/src/bin/Debug/4CLOCK.exe"
    ;;
  pay)
    for p in stubs/SqlServer/SqlServer stubs/LicenseServer/LicenseServer stubs/SmtpServer/SmtpServer stubs/cmd/cmd stubs/unrar/unrar stubs/4Paybackup/4Paybackup stubs/4PAYSQLEXEUpgrades/4PAYSQLEXEUpgrades 002_pay/src/pay; do
      dotnet build "$ROOT/$p.vbproj" -v q -nologo || exit 1
    done
    services
    licence "$ROOT/002_pay/src/bin/Debug"
    # E-mail: the mail server stand-in on SMTP_PORT, each message a .eml in data/mail; the SmtpPort setting pointed at it.
    mono "$ROOT/stubs/SmtpServer/bin/Debug/SmtpServer.exe" "$SMTP_PORT" "$DATA/mail" >>"$DATA/smtp.log" 2>&1 & MPID=$!
    sed -i "/name=\"SmtpPort\"/{n;s#<value>[0-9]*</value>#<value>$SMTP_PORT</value>#}" "$ROOT/002_pay/src/bin/Debug/pay.exe.config"
    # Backup DB and Restore DB: the backup program, unrar and the server's folder, as the code names them; cmd.exe on PATH.
    mkdir -p "$DATA/C:\\4PAYServer\\SqlData" && cp "$ROOT/stubs/4Paybackup/bin/Debug/4Paybackup.exe" "$DATA/c:\\4Pay\\4Paybackup.exe" && cp "$ROOT/stubs/unrar/bin/Debug/unrar.exe" "$DATA/C:\\4PAY\\unrar.exe"
    templates "$DATA"
    cd "$DATA" && PATH="$ROOT/stubs/cmd/bin/Debug:$PATH" mono "$ROOT/002_pay/src/bin/Debug/pay.exe"
    ;;
  selnedex)
    for p in stubs/SqlServer/SqlServer stubs/cmd/cmd stubs/unrar/unrar 003_selneDex/src/selneDex; do
      dotnet build "$ROOT/$p.vbproj" -v q -nologo || exit 1
    done
    services
    # The code names its restore folder with and without a closing \, two folder names here.
    mkdir -p "$DATA/C:\\DALRAZOServer\\SqlData" "$DATA/C:\\DALRAZOServer\\SqlData\\RestoreBackup\\" && cp "$ROOT/stubs/unrar/bin/Debug/unrar.exe" "$DATA/C:\\DALRAZO\\unrar.exe"
    cd "$DATA" && PATH="$ROOT/stubs/cmd/bin/Debug:$PATH" mono "$ROOT/003_selneDex/src/bin/Debug/selneDex.exe"
    ;;
  *) sed -n '2,8p' "$0"; exit 2 ;;
esac
