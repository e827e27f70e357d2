#!/bin/bash
# Builds H1003FT and runs its tests against the database and printer stand-ins.
set -e
cd "$(dirname "$0")/.."
bash scripts/setup.sh
bash scripts/db.sh
bash scripts/printer.sh
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/scripts/fonts.conf"
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/H1003FT.Tests.vbproj
