#!/usr/bin/env bash
# Starts the mail servers that the program's settings point at, on 127.0.0.1 of the current network namespace:
# SMTP on port 25 (Exim, Debian's exim4-daemon-light) and POP3 on port 110 (Dovecot, Debian's dovecot-pop3d), with
# one mailbox, login "vessel", password "vessel". Every mail that the SMTP server takes, whatever its address, is
# delivered to that mailbox, and the POP3 server serves it. Plain logins are allowed without TLS; SMTP also offers
# STARTTLS with a certificate for "localhost" made here (RUN_FOLDER/mail-server/tls.pem).
# Configuration, queue, mailbox and logs all live in RUN_FOLDER/mail-server; servers that an earlier run started
# from the same folder are stopped first. Run as root; prints the PIDs of both servers.
# Usage: ./mail-server.sh RUN_FOLDER
set -euo pipefail
[ $# -eq 1 ] || { echo "usage: $0 RUN_FOLDER" >&2; exit 2; }
mkdir -p "$1/mail-server"
dir=$(cd "$1/mail-server" && pwd)
login=vessel
password=vessel
owner=Debian-exim

# Servers left from an earlier run of this folder (only processes started with this folder's configuration).
ours() { [ -n "$1" ] && tr '\0' ' ' 2>/dev/null <"/proc/$1/cmdline" | grep -qF "$dir/"; }
for pidfile in "$dir/exim/exim.pid" "$dir/dovecot/run/master.pid"; do
	pid=$(cat "$pidfile" 2>/dev/null || true)
	if ours "$pid"; then
		kill "$pid"
		for _ in $(seq 50); do ours "$pid" || break; sleep 0.1; done
	fi
	rm -f "$pidfile"
done

for port in 25 110; do
	if (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null; then echo "port $port is taken already" >&2; exit 1; fi
done

mkdir -p "$dir/exim/spool" "$dir/exim/log" "$dir/dovecot/run" "$dir/dovecot/state" "$dir/mail/$login"
chown -R "$owner:$owner" "$dir/exim/spool" "$dir/exim/log" "$dir/mail"
if [ ! -f "$dir/tls.pem" ]; then
	openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=localhost -addext subjectAltName=DNS:localhost \
		-keyout "$dir/tls.key" -out "$dir/tls.pem" 2>/dev/null
	chown "$owner" "$dir/tls.key"
	chmod 600 "$dir/tls.key"
fi

cat >"$dir/exim/exim.conf" <<EOF
primary_hostname = localhost
qualify_domain = localhost
local_interfaces = 127.0.0.1
daemon_smtp_ports = 25
spool_directory = $dir/exim/spool
log_file_path = $dir/exim/log/%slog
pid_file_path = $dir/exim/exim.pid
exim_user = $owner
exim_group = $owner
never_users = root
host_lookup =
rfc1413_query_timeout = 0s
message_size_limit = 0
keep_environment =
acl_smtp_rcpt = acl_check_rcpt
auth_advertise_hosts = *
tls_advertise_hosts = *
tls_certificate = $dir/tls.pem
tls_privatekey = $dir/tls.key

begin acl
acl_check_rcpt:
  accept

begin routers
mailbox:
  driver = accept
  transport = maildir_delivery

begin transports
maildir_delivery:
  driver = appendfile
  directory = $dir/mail/$login/Maildir
  maildir_format
  create_directory
  delivery_date_add
  envelope_to_add
  return_path_add
  user = $owner
  group = $owner
  mode = 0600

begin retry
* * F,1h,1m

begin authenticators
plain:
  driver = plaintext
  public_name = PLAIN
  server_prompts = :
  server_condition = \${if and {{eq{\$auth2}{$login}}{eq{\$auth3}{$password}}}}
  server_set_id = \$auth2
login:
  driver = plaintext
  public_name = LOGIN
  server_prompts = Username:: : Password::
  server_condition = \${if and {{eq{\$auth1}{$login}}{eq{\$auth2}{$password}}}}
  server_set_id = \$auth1
EOF

echo "$login:{PLAIN}$password" >"$dir/dovecot/users"
cat >"$dir/dovecot/dovecot.conf" <<EOF
base_dir = $dir/dovecot/run
state_dir = $dir/dovecot/state
protocols = pop3
listen = 127.0.0.1
log_path = $dir/dovecot/dovecot.log
ssl = no
disable_plaintext_auth = no
auth_mechanisms = plain login
first_valid_uid = $(id -u "$owner")
mail_location = maildir:~/Maildir
pop3_uidl_format = %08Xu%08Xv
passdb {
  driver = passwd-file
  args = scheme=PLAIN $dir/dovecot/users
}
userdb {
  driver = static
  args = uid=$owner gid=$owner home=$dir/mail/%u
}
service pop3-login {
  inet_listener pop3 {
    address = 127.0.0.1
    port = 110
  }
}
EOF

exim4 -C "$dir/exim/exim.conf" -bdf -q1m >>"$dir/exim/log/daemon.log" 2>&1 &
exim=$!
dovecot -c "$dir/dovecot/dovecot.conf" -F >>"$dir/dovecot/daemon.log" 2>&1 &
dovecot=$!

for port in 25 110; do
	for _ in $(seq 100); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.1; done
	(exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null || { echo "mail server on port $port did not start (logs in $dir)" >&2; exit 1; }
done
echo "$exim $dovecot"
