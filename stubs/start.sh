#!/usr/bin/env bash
# Starts the stand-in servers (stubs/Servers) on 127.0.0.1, building them first when needed.
# Usage: stubs/start.sh [PORT]   (default 5080; data from stubs/data)
set -euo pipefail
cd "$(dirname "$0")/.."
exec dotnet run --project stubs/Servers/Stubs.Servers.csproj -- --port "${1:-5080}"
