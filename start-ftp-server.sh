#!/usr/bin/env bash
# Starts the FTP server with its shipped configuration: ./start-ftp-server.sh [port]
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 001_Evvotra/src/Evvotra.csproj -nologo -v q -clp:NoSummary -o out/evvotra
cd 001_Evvotra/server
mkdir -p logs ftproot
MONO_IOMAP=all exec mono ../../out/evvotra/Evvotra.exe "${1:-21}" EvvotraServer.xml
