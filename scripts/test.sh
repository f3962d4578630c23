#!/usr/bin/env bash
# Builds everything and runs the tests under Mono and Xvfb against a private PostgreSQL server
# whose database is made anew from the tests' .config. Extra arguments go to the xunit runner.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build -nologo -v q
bash scripts/db.sh tests/App.config --fresh
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export LANG=de_AT.UTF-8 MONO_IOMAP=all
timeout 1800 xvfb-run -a -s "-screen 0 1600x1000x24" \
  mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/GarlaRen.Tests.dll -parallel none "$@"
