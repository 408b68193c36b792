#!/usr/bin/env bash
# Starts the program on this machine: builds it, makes its databases from 002_IXNOVO/schema.sql (the first time),
# starts MariaDB, the FTP server and the translator stand-in on loopback, points the program's settings at them and
# runs the program under Xvfb (or on the display that DISPLAY names). Log in as "Ship Master" with the password "master".
# Everything runs in a network namespace of its own, where this machine's name resolves to the loopback address.
set -euo pipefail
cd "$(dirname "$0")"
# Built before the network goes: the build restores its packages from NuGet.
if [ -z "${IXNOVO_NETNS:-}" ]; then
	for project in 002_IXNOVO/src/IXNOVO.vbproj 001_Evvotra/src/Evvotra.csproj stubs/Translator/Translator.csproj; do
		name=$(basename "$project" | sed 's/\.[a-z]*proj$//')
		dotnet build "$project" -nologo -v q -clp:NoSummary -o "out/$name"
	done
	exec unshare --net env IXNOVO_NETNS=1 "$0" "$@"
fi
ip link set lo up
root=$PWD
run=$root/out/run
# "./start.sh office" starts the office's installation (remote management is the office's job): its own run folder,
# whose registry and vessel database say "Office", with the same servers.
system=Ship; [ "${1:-}" != office ] || { system=Office; run=$root/out/office; }
# "C:" stands for the drive C: that the program writes to (C:\_vversion.txt): under MONO_IOMAP, a folder of that name in
# its working folder. A file stream finds C:\_vversion.txt in that folder, while FileInfo and File (Exists, Delete) take
# the name as it stands, a file "C:\_vversion.txt" in the working folder: the files that the program downloads to the
# drive and then looks at are links in the folder to those names, so that both calls see one file.
mkdir -p "$run/data" "$run/home" "$run/C:"
for file in _vversion.txt _test.txt; do ln -sfn "../C:\\$file" "$run/C:/$file"; done
# The user's own folders that the program writes to: the desktop (the MRV logs and their notes), the local application
# data and the application data.
mkdir -p "$run/home/Desktop" "$run/home/.local/share" "$run/home/.config"

# The schema's parts, each from its marker line to the next.
part() { awk -v m="$1" '/^-- ==== / {on = index($0, m) > 0; next} on' 002_IXNOVO/schema.sql; }

if [ ! -f "$run/data/IXNOVO.sqlite" ]; then
	# The first path is the vessel's folder on the FTP server, in the FTP user's home.
	paths="‡Network†/VSL001/"
	for p in Documents Drawings Export Import Backup Layouts Temp; do
		mkdir -p "$run/vessel/$p"
		paths="$paths‡$p†$run/vessel/$p/"
	done
	{ part "SYSTEM DATABASE"; cat <<EOF
INSERT INTO Vessels (ItemStamp, VesselNo, VesselName, VesselPrefix, VesselIMONo, ConnectionString, VesselDatabase, VesselPaths, VesselMailAddress, VoyagerPOP3Server, VoyagerSMTPServer, SynchronizationType)
VALUES ('V0001', '01', 'Training Vessel', 'VSL001', '1234567', 'Data Source=localhost;Initial Catalog=VSL001;User ID=sa;Password=ixnovo', 'VSL001', '$paths‡', 'vessel@localhost', 'localhost', 'localhost', 'Mail');
UPDATE Vessels SET VoyagerMailAddress = 'vessel@localhost', VoyagerMailLogin = 'vessel', VoyagerMailPassword = 'vessel';
INSERT INTO Users (ItemStamp, FirstName, LastName, Position, Login, Password, AccessLevel, Verified, Suspended)
VALUES ('U0001', 'Ship', 'Master', 'Master', 'master', 'master', '9', 1, 0);
EOF
	} | sqlite3 "$run/data/IXNOVO.sqlite"
	{ part "VESSEL DATABASE"; cat 002_IXNOVO/vessel-start.sql; echo "UPDATE Status SET DBSystem = '$system';"; } |
		sqlite3 "$run/data/VSL001.sqlite"
fi

# MariaDB on 127.0.0.1, with the web users database.
servers=$(./mariadb-server.sh "$run")

# SMTP and POP3 on 127.0.0.1, one mailbox: vessel / vessel.
servers="$servers $(./mail-server.sh "$run")"

# The printer, a CUPS server on 127.0.0.1 whose default queue "PDF" writes what it prints as PDF files in out/run/print.
servers="$servers $(./print-server.sh "$run")"
export CUPS_SERVER=127.0.0.1

# The FTP server, with the version file that the program checks at its start: the running program's major and minor
# version, one a line, in the FTP user's home (the program's UpgradeRoot is that home itself).
version=$(ikdasm out/IXNOVO/IXNOVO.exe | awk '/^\.assembly IXNOVO/ {on = 1} on && /\.ver / && !v {v = $2} END {print v}')
mkdir -p 001_Evvotra/server/ftproot/VSL001
echo "$version" | awk -F: '{print $1; print $2}' >001_Evvotra/server/ftproot/_vversion.txt
(cd 001_Evvotra/server && mkdir -p logs ftproot && MONO_IOMAP=all exec mono "$root/out/Evvotra/Evvotra.exe" 21 EvvotraServer.xml) &
servers="$servers $!"
mono out/Translator/Translator.exe 5080 >"$run/translator.log" 2>&1 &
servers="$servers $!"
trap 'kill $servers 2>/dev/null || true' EXIT

# The program's settings (Mono keeps the registry under HOME).
key() {
	local dir="$run/home/.mono/registry/CurrentUser/software/zalvinia/$1"; shift
	mkdir -p "$dir"
	{ echo "<values>"; while [ $# -gt 0 ]; do echo "<value name=\"$1\" type=\"string\">$2</value>"; shift 2; done; echo "</values>"; } >"$dir/values.xml"
}
key connectionstrings CS_VESSELSDB "Data Source=localhost;Initial Catalog=IXNOVO;User ID=sa;Password=ixnovo"
key serversql ServerName localhost Login sa Password ixnovo Vessels IXNOVO
key directories AppDirectory "$root/out/IXNOVO/"
key serverftp ServerName localhost Login ixnovo Password ixnovo UsersRoot "" UpgradeRoot ""
HOME="$run/home" cert-sync --quiet --user "$run/mail-server/tls.pem" >/dev/null
key servermysql ServerName 127.0.0.1 Login ixnovo Password ixnovo Port 3306 TimeOut 30 Users vousers
# The installation's type, which the program keeps there and copies to its system database's status.
[ -d "$run/home/.mono/registry/CurrentUser/software/zalvinia/system" ] || key system SystemVersion "$system"

# The ship's computer writes its dates yyyy-MM-dd, as the synchronization requires of the system's short date: the
# program runs in a culture whose short date is that.
cd "$run"
# A screen that holds the program's largest window (the components manager, 1285 x 1135), with a window manager
# (Debian's openbox), which the main window needs to open maximized as its designer sets it.
show=(xvfb-run -a -s "-screen 0 1920x1200x24" sh -c 'openbox >/dev/null 2>&1 & exec "$@"' sh); [ -z "${DISPLAY:-}" ] || show=()
HOME="$run/home" IXNOVO_SQL_DATA="$run/data" IXNOVO_TRANSLATOR_URL=http://127.0.0.1:5080/translate_a/single MONO_IOMAP=all LANG=sv_SE.UTF-8 FONTCONFIG_FILE="$root/fonts.conf" \
	"${show[@]}" mono "$root/out/IXNOVO/IXNOVO.exe"
