#!/usr/bin/env bash
# The test command: prepares MariaDB with an empty test database, builds and runs the tests.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/prepare.sh intrasell_test intrasell intrasell fresh
export MONO_IOMAP=all LANG=de_AT.UTF-8 DOTNET_CLI_UI_LANGUAGE=en
xvfb-run -a dotnet test tests/IntraSell_Buchhaltung.Tests.vbproj
