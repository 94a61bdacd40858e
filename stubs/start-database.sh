#!/usr/bin/env bash
# Starts what stands in for the program's SQL Server: MariaDB with the Detail database loaded anew
# from db/*.sql, and the TDS stand-in (stubs/SqlServer) on 127.0.0.1:1433. Run as root; a second run
# restarts both cleanly. The stand-in's output goes to /tmp/detail-sqlserver.log.
set -euo pipefail
root="$(cd "$(dirname "$0")/.." && pwd)"
pidfile=/tmp/detail-sqlserver.pid
log=/tmp/detail-sqlserver.log
dll="$root/stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll"

# stop the stand-in of a previous run (it holds MariaDB sessions on Detail)
if [ -f "$pidfile" ]; then
  pid=$(cat "$pidfile")
  if grep -q SqlServer.dll "/proc/$pid/cmdline" 2>/dev/null; then
    kill "$pid"
    for _ in $(seq 50); do kill -0 "$pid" 2>/dev/null || break; sleep 0.1; done
  fi
  rm -f "$pidfile"
fi

# MariaDB (no systemd: the init script, else mysqld_safe directly)
if ! mariadb-admin ping >/dev/null 2>&1; then
  service mariadb start >/dev/null 2>&1 || {
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
    (setsid mysqld_safe --user=mysql >/dev/null 2>&1 &)
  }
  for _ in $(seq 60); do mariadb-admin ping >/dev/null 2>&1 && break; sleep 0.5; done
  mariadb-admin ping >/dev/null || { echo "MariaDB does not start" >&2; exit 1; }
fi

mariadb <<'SQL'
DROP DATABASE IF EXISTS Detail;
CREATE DATABASE Detail CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'detail'@'localhost' IDENTIFIED BY 'detail';
CREATE USER IF NOT EXISTS 'detail'@'%' IDENTIFIED BY 'detail';
GRANT ALL ON Detail.* TO 'detail'@'localhost';
GRANT ALL ON Detail.* TO 'detail'@'%';
SQL
for f in "$root"/db/*.sql; do
  [ -e "$f" ] || continue
  mariadb --default-character-set=utf8mb4 Detail < "$f" || { echo "loading $f failed" >&2; exit 1; }
done

# the stand-in: build when missing or older than its sources, then start it in the background
if [ ! -f "$dll" ] || [ -n "$(find "$root/stubs/SqlServer" -maxdepth 1 -name '*.vb*' -newer "$dll")" ]; then
  out=$(dotnet build "$root/stubs/SqlServer/SqlServer.vbproj" -c Debug -nologo -v q) || { echo "$out" >&2; exit 1; }
fi
setsid nohup dotnet "$dll" >"$log" 2>&1 < /dev/null &
echo $! > "$pidfile"
for _ in $(seq 100); do
  if (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then echo "SQL Server stand-in on 127.0.0.1:1433 (log $log)"; exit 0; fi
  kill -0 "$(cat "$pidfile")" 2>/dev/null || break
  sleep 0.2
done
echo "the SQL Server stand-in did not start, see $log" >&2
tail -5 "$log" >&2
exit 1
