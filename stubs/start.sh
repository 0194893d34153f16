#!/usr/bin/env bash
# Starts the stand-in servers (stubs/Servers) on 127.0.0.1, building them first when needed, and beside them the
# FTP server (Debian's vsftpd, stubs/ftp/start-ftp.sh), which stops with them.
# Usage: stubs/start.sh [PORT [FTP_PORT]]   (default 5080 and 2121; data from stubs/data)
set -euo pipefail
cd "$(dirname "$0")/.."
stubs/ftp/start-ftp.sh "${2:-2121}" &
ftp=$!
trap 'kill $ftp 2>/dev/null' EXIT
dotnet run --project stubs/Servers/Stubs.Servers.csproj -- --port "${1:-5080}"
