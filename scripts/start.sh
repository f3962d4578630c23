#!/usr/bin/env bash
# Builds everything, starts the private PostgreSQL server of the example host's .config (making its
# database the first time) and opens the example host with the plug-in; headless under xvfb-run
# where there is no display.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build -nologo -v q stubs/Host/Host.vbproj
bash scripts/db.sh stubs/Host/App.config
export LANG=de_AT.UTF-8 MONO_IOMAP=all
cd stubs/Host/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then
  exec mono RessourcenPlanerHost.exe
else
  exec xvfb-run -a -s "-screen 0 1600x1000x24" mono RessourcenPlanerHost.exe
fi
