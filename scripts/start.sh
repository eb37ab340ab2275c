#!/usr/bin/env bash
# The start command: prepares the database of src/App.config (keeping its rows), builds and starts
# the program with Mono on the current display, or under xvfb-run where there is none.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh intrasell_daten_2 intrasell intrasell
dotnet build src/IntraSellBuchhaltung.vbproj -o build
export MONO_IOMAP=all LANG=de_AT.UTF-8
if [ -n "${DISPLAY:-}" ]; then
  exec mono build/IntraSell_Buchhaltung.exe
else
  exec xvfb-run -a mono build/IntraSell_Buchhaltung.exe
fi
