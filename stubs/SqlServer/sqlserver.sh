#!/bin/bash
# Stands in for a local Microsoft SQL Server: starts/stops the SqlServer stand-in (TDS on 127.0.0.1) and the
# MariaDB server behind it, both for one data folder (the folder the programs run in).
#   sqlserver.sh start <datafolder>               MariaDB in <datafolder>/mariadb, then the stand-in; waits for both
#   sqlserver.sh stop <datafolder>                stops what start started there
#   sqlserver.sh apply <datafolder> <db> <file>   runs a T-SQL script (GO-separated batches), creating <db> if missing
# Ports: SQLSERVER_PORT (14330) and MARIADB_PORT (14331). SQLSERVER_EXE overrides the built SqlServer.exe.
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${SQLSERVER_PORT:-14330} mport=${MARIADB_PORT:-14331}
[ -n "$2" ] || { echo "usage: $0 start|stop|apply <datafolder> [db file]" >&2; exit 2; }
mkdir -p "$2/mariadb"; dir=$(cd "$2" && pwd); my=$dir/mariadb
up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
exe() {
  exe=${SQLSERVER_EXE:-$(ls -t "$here"/bin/*/SqlServer.exe 2>/dev/null | head -1)}
  if [ -z "$exe" ]; then dotnet build "$here/SqlServer.vbproj" -nologo -v q >&2; exe=$here/bin/Debug/SqlServer.exe; fi
}
case $1 in
start)
  if ! up "$mport"; then
    [ -d "$my/data/mysql" ] || mariadb-install-db --no-defaults --datadir="$my/data" --user="$(id -un)" \
      --auth-root-authentication-method=normal --skip-test-db >"$my/install.log" 2>&1
    /usr/sbin/mariadbd --no-defaults --datadir="$my/data" --socket="$my/mariadb.sock" --pid-file="$my/mariadb.pid" \
      --port="$mport" --bind-address=127.0.0.1 --user="$(id -un)" --lower-case-table-names=1 --skip-name-resolve \
      --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --innodb-strict-mode=0 \
      --innodb-buffer-pool-size=64M --log-error="$my/mariadb.log" >/dev/null 2>&1 &
    echo $! >"$my/mariadb.started"
    for _ in $(seq 120); do up "$mport" && break; sleep 0.5; done
  fi
  if ! up "$port"; then
    exe; (cd "$dir" && exec mono "$exe" --port "$port" --mariadb "$mport" >>"$my/sqlserver.log" 2>&1) &
    echo $! >"$my/sqlserver.started"
  fi
  for _ in $(seq 120); do up "$mport" && up "$port" && exit 0; sleep 0.5; done
  echo "SQL Server stand-in did not start: see $my/mariadb.log and $my/sqlserver.log" >&2; exit 1 ;;
stop)
  for f in sqlserver mariadb; do
    [ -f "$my/$f.started" ] || continue
    pid=$(cat "$my/$f.started"); rm -f "$my/$f.started"; kill "$pid" 2>/dev/null || continue
    for _ in $(seq 60); do kill -0 "$pid" 2>/dev/null || break; sleep 0.5; done
  done ;;
apply)
  exe; f=$(realpath "$4"); cd "$dir" && exec mono "$exe" --mariadb "$mport" --apply "$3" "$f" ;;
*) echo "usage: $0 start|stop|apply <datafolder> [db file]" >&2; exit 2 ;;
esac
