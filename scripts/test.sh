#!/bin/bash
# Builds H1003FT and runs its tests against the database and printer stand-ins.
set -e
cd "$(dirname "$0")/.."
bash scripts/setup.sh
bash scripts/db.sh
bash scripts/printer.sh
export MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/H1003FT.Tests.vbproj
