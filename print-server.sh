#!/usr/bin/env bash
# Starts the printer of the ship's computer on 127.0.0.1:631 of the current network namespace: a CUPS server (Debian's
# cups) with one queue, "PDF", the default, on CUPS-PDF (Debian's printer-driver-cups-pdf), which writes each job that
# it prints as a PDF file in RUN_FOLDER/print. The server's configuration, spool and logs live in
# RUN_FOLDER/print-server; a server that an earlier run started from the same folder is stopped first. CUPS-PDF reads
# its settings from /etc/cups alone, so the server runs in a mount namespace of its own, where the settings made here
# stand over that file. Run as root; prints the server's PID.
# Usage: ./print-server.sh RUN_FOLDER
set -euo pipefail
[ $# -eq 1 ] || { echo "usage: $0 RUN_FOLDER" >&2; exit 2; }
mkdir -p "$1/print-server" "$1/print"
dir=$(cd "$1/print-server" && pwd)
out=$(cd "$1/print" && pwd)

# A server left from an earlier run of this folder (only a process started with this folder's configuration).
pid=$(cat "$dir/cupsd.pid" 2>/dev/null || true)
if [ -n "$pid" ] && tr '\0' ' ' 2>/dev/null <"/proc/$pid/cmdline" | grep -qF "$dir/"; then
	kill "$pid"
	for _ in $(seq 50); do [ -e "/proc/$pid" ] || break; sleep 0.1; done
fi
if (exec 3<>/dev/tcp/127.0.0.1/631) 2>/dev/null; then echo "port 631 is taken already" >&2; exit 1; fi

mkdir -p "$dir/spool" "$dir/state" "$dir/cache" "$dir/tmp" "$dir/log" "$dir/cups-pdf"
# The filters run as the user lp and write their temporary files here.
chgrp lp "$dir/tmp"
chmod 1770 "$dir/tmp"
cat >"$dir/cups-files.conf" <<EOF
ServerRoot $dir
RequestRoot $dir/spool
StateDir $dir/state
CacheDir $dir/cache
TempDir $dir/tmp
AccessLog $dir/log/access_log
ErrorLog $dir/log/error_log
PageLog $dir/log/page_log
Printcap $dir/printcap
FileDevice No
EOF
# Only this machine reaches the server, and every operation is allowed without a password.
cat >"$dir/cupsd.conf" <<EOF
Listen 127.0.0.1:631
LogLevel warn
Browsing No
WebInterface No
DefaultPolicy open
<Location />
  Order allow,deny
  Allow from 127.0.0.1
</Location>
<Policy open>
  <Limit All>
    Order allow,deny
    Allow from 127.0.0.1
  </Limit>
</Policy>
EOF
# A file is named after the job's title and number. The queue takes the driver without options, whose defaults would
# stand over these settings.
cat >"$dir/cups-pdf.conf" <<EOF
Out $out
Spool $dir/cups-pdf
Log $dir/log
TitlePref 1
Label 2
EOF

unshare --mount sh -c 'mount --bind "$1/cups-pdf.conf" /etc/cups/cups-pdf.conf && exec cupsd -f -c "$1/cupsd.conf" -s "$1/cups-files.conf"' \
	sh "$dir" >>"$dir/log/cupsd.log" 2>&1 &
pid=$!
echo "$pid" >"$dir/cupsd.pid"
for _ in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/631) 2>/dev/null && break; sleep 0.1; done
(exec 3<>/dev/tcp/127.0.0.1/631) 2>/dev/null || { echo "print server did not start (logs in $dir/log)" >&2; exit 1; }
export CUPS_SERVER=127.0.0.1:631
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_noopt.ppd 2>/dev/null
lpadmin -d PDF
echo "$pid"
