#!/usr/bin/env bash
# The test command: starts the database services, builds the program and the tests, and runs
# the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
bash db/service.sh start
dotnet build tests/Dalnovel.Tests/Dalnovel.Tests.vbproj
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/Dalnovel.Tests/bin/Debug/net48/Dalnovel.Tests.dll -parallel none "$@"
