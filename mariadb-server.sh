#!/usr/bin/env bash
# Starts MariaDB (Debian's mariadb-server) on 127.0.0.1:3306 of the current network namespace with the program's web
# users database "vousers", made from the MySQL part of 002_IXNOVO/schema.sql the first time, and its user "ixnovo",
# password "ixnovo". Data, socket and log live in RUN_FOLDER/mariadb*. Run as root; prints the server's PID.
# Usage: ./mariadb-server.sh RUN_FOLDER
set -euo pipefail
[ $# -eq 1 ] || { echo "usage: $0 RUN_FOLDER" >&2; exit 2; }
mkdir -p "$1"
run=$(cd "$1" && pwd)
schema="$(cd "$(dirname "$0")" && pwd)/002_IXNOVO/schema.sql"
if [ ! -d "$run/mariadb" ]; then
	mariadb-install-db --user=root --datadir="$run/mariadb" >/dev/null
	fresh=1
fi
mariadbd --user=root --datadir="$run/mariadb" --socket="$run/mariadb.sock" --pid-file="$run/mariadb.pid" \
	--bind-address=127.0.0.1 --port=3306 >"$run/mariadb.log" 2>&1 &
pid=$!
for _ in $(seq 100); do [ -S "$run/mariadb.sock" ] && break; sleep 0.2; done
if [ -n "${fresh:-}" ]; then
	{ echo "CREATE DATABASE vousers; CREATE USER 'ixnovo'@'127.0.0.1' IDENTIFIED BY 'ixnovo';"
	  echo "GRANT ALL ON vousers.* TO 'ixnovo'@'127.0.0.1'; USE vousers;"
	  awk '/^-- ==== / {on = index($0, "MYSQL WEB DATABASE") > 0; next} on' "$schema"; } |
		mariadb --socket="$run/mariadb.sock" -u root
fi
echo "$pid"
