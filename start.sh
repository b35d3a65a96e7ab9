#!/usr/bin/env bash
# Starts the database services when they aren't running, builds the program and starts it.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/service.sh start
dotnet build src/Dalnovel.vbproj -nologo -v q
exec mono src/bin/Debug/net48/Dalnovel.exe "$@"
