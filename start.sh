#!/usr/bin/env bash
# Starts VeldeRix on this machine: PostgreSQL (Debian's cluster), the SQL Server stand-in
# (stubs/SqlServer) on 127.0.0.1, the program's config file, CUPS with cups-pdf as the default
# printer, Xvfb where there is no display, and then the program on Mono.
#   bash start.sh                        everything, then the program (database velderix)
#   bash start.sh services DB PORT DIR   only the services: database DB (made afresh when it is
#                                        velderix_test), the stand-in on PORT, config.txt in DIR
#   bash start.sh xvfb CMD...            CMD on a display of its own (xvfb.display and xvfb.log
#                                        in the working folder)
set -e
root=$(cd "$(dirname "$0")" && pwd)

services() {
  local db=$1 port=$2 dir=$3
  pg_ctlcluster 15 main start 2>/dev/null || true
  su postgres -c "psql -qtAc \"select 1 from pg_roles where rolname='velderix'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"create role velderix login password 'velderix'\""
  if [ "$db" = velderix_test ]; then
    pkill -f "SqlServer.dll $port " 2>/dev/null || true
    su postgres -c "dropdb --if-exists $db"
  fi
  su postgres -c "psql -qtAc \"select 1 from pg_database where datname='$db'\"" | grep -q 1 ||
    su postgres -c "createdb -O velderix $db"
  if ! (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null; then
    dotnet build -v q -nologo "$root/stubs/SqlServer" -o "$root/stubs/SqlServer/bin/out" >/dev/null
    setsid nohup dotnet "$root/stubs/SqlServer/bin/out/SqlServer.dll" $port \
      "Host=127.0.0.1;Username=velderix;Password=velderix;Database=$db;Search Path=dbo,public;Options=-c DateStyle=ISO,DMY" \
      "$root/src/db/schema.sql" "$root/src/db/seed.sql" > "$dir/sqlserver-$port.log" 2>&1 &
    for _ in $(seq 60); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 1; done
  fi
  # dbconnect reads the server's address from "C:\\Pririvo Infotech\config.txt", which Mono
  # (without MONO_IOMAP) takes as a file of that very name in the working folder.
  printf '127.0.0.1,%s' "$port" > "$dir"/'C:\\Pririvo Infotech\config.txt'
  pgrep -x cupsd >/dev/null || cupsd
  lpstat -p PDF >/dev/null 2>&1 ||
    lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
  lpoptions -d PDF >/dev/null
}

# Xvfb takes a free display and writes its number to fd 3 once it takes connections (xvfb-run -a
# could take one that another X server held unseen and run the command on it). If Xvfb does not
# start, its log is shown.
xvfb() {
  rm -f xvfb.display
  Xvfb -displayfd 3 -screen 0 1400x900x24 -nolisten tcp 3>xvfb.display 2>xvfb.log &
  local pid=$!
  trap "kill $pid 2>/dev/null" EXIT
  for _ in $(seq 100); do [ -s xvfb.display ] || ! kill -0 $pid 2>/dev/null && break; sleep 0.1; done
  [ -s xvfb.display ] || { cat xvfb.log; echo "Xvfb did not start"; exit 1; }
  DISPLAY=:$(cat xvfb.display) "$@"
}

if [ "$1" = xvfb ]; then
  shift
  xvfb "$@"
  exit
fi
if [ "$1" = services ]; then
  services "$2" "$3" "$4"
  exit 0
fi

mkdir -p "$root/run"
services velderix 14330 "$root/run"
dotnet build -v q -nologo "$root/src" >/dev/null
cd "$root/run"
export LANG=en_IN.UTF-8
exe=$root/src/bin/Debug/net48/VeldeRix.exe
if [ -z "$DISPLAY" ]; then xvfb mono "$exe"; else exec mono "$exe"; fi
