#!/usr/bin/env bash
# Starts the database services when they aren't running, builds the program if needed, and starts it.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/service.sh start
[ -f src/bin/Debug/net48/Dalnovel.exe ] || dotnet build src/Dalnovel.vbproj
exec mono src/bin/Debug/net48/Dalnovel.exe "$@"
