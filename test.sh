#!/usr/bin/env bash
# Builds everything and runs every test (xunit under Mono, windows under Xvfb).
set -euo pipefail
cd "$(dirname "$0")"
for project in 001_Evvotra/tests/Evvotra.Tests.csproj stubs/Translator/Translator.csproj 002_IXNOVO/tests/IXNOVO.Tests.vbproj; do
	dotnet build "$project" -nologo -v q -clp:NoSummary
done
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# The program prints through the CUPS server that a test starts on 127.0.0.1 (print-server.sh).
export MONO_IOMAP=all CUPS_SERVER=127.0.0.1
# The fonts of the program's designs (fonts.conf).
export FONTCONFIG_FILE="$PWD/fonts.conf"
# The tests reach only servers that they start on this machine: they run in a network namespace of their own,
# where this machine's name resolves to the loopback address alone, with MariaDB for the web users database. The
# program's registry and the database's files go to a fresh HOME.
HOME=$(mktemp -d) timeout 1800 unshare --net sh -c "ip link set lo up && db=\$(./mariadb-server.sh \$HOME/run) &&
	xvfb-run -a mono '$runner' 001_Evvotra/tests/bin/Debug/net48/Evvotra.Tests.dll 002_IXNOVO/tests/bin/Debug/net48/IXNOVO.Tests.dll;
	rc=\$?; kill \$db; exit \$rc"
