#!/usr/bin/env bash
# Starts or stops what MelnoFen needs on this machine: MariaDB (127.0.0.1:3307) with the project's
# database from db/, the SQL Server stand-in (127.0.0.1:1433) and the FTP server that the program
# names (ftp.sample-host.example, pointed at 127.0.0.1 in /etc/hosts), serving DIR/ftp.
# Usage: services.sh start|stop DIR, where DIR keeps the data, the logs and the process ids.
set -euo pipefail
cd "$(dirname "$0")"
action=$1
dir=$(mkdir -p "$2" && cd "$2" && pwd)

wait_for() { # command...: retries for up to 30 s
  for _ in $(seq 150); do "$@" >/dev/null 2>&1 && return 0; sleep 0.2; done
  echo "not ready: $*" >&2; return 1
}

if [ "$action" = stop ]; then
  for pid in "$dir"/*.pid; do [ -f "$pid" ] && kill "$(cat "$pid")" 2>/dev/null || true; rm -f "$pid"; done
  exit 0
fi

sql() { mariadb --socket="$dir/mariadb.sock" -uroot "$@"; }
if [ ! -d "$dir/mariadb/mysql" ]; then
  mariadb-install-db --user=root --datadir="$dir/mariadb" >"$dir/mariadb-install.log" 2>&1
fi
mariadbd --user=root --datadir="$dir/mariadb" --socket="$dir/mariadb.sock" --port=3307 \
  --bind-address=127.0.0.1 --pid-file="$dir/mariadb.pid" >"$dir/mariadb.log" 2>&1 &
wait_for sql -e "SELECT 1"
if [ -z "$(sql -N -e "SHOW DATABASES LIKE 'melnofen'")" ]; then
  sql -e "CREATE DATABASE melnofen DEFAULT CHARSET utf8mb4;
    CREATE USER 'melnofen'@'127.0.0.1' IDENTIFIED BY 'melnofen';
    GRANT ALL ON melnofen.* TO 'melnofen'@'127.0.0.1';"
  for f in db/*.sql; do sql melnofen <"$f"; done
fi

mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 "Server=127.0.0.1;Port=3307" >"$dir/sqlserver.log" 2>&1 &
echo $! >"$dir/sqlserver.pid"
wait_for bash -c "echo >/dev/tcp/127.0.0.1/1433"

grep -q "ftp.sample-host.example" /etc/hosts || echo "127.0.0.1 ftp.sample-host.example" >>/etc/hosts
mkdir -p "$dir/ftp/httpdocs/CS_XML/PAYROLL"
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 21 -w -d "$dir/ftp" -u ftpuser -P YOUR_FTP_PASSWORD >"$dir/ftp.log" 2>&1 &
echo $! >"$dir/ftp.pid"
wait_for bash -c "echo >/dev/tcp/127.0.0.1/21"
