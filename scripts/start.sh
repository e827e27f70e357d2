#!/bin/bash
# Builds and starts H1003FT under Mono (Xvfb when no display is set) with the database and printer stand-ins.
set -e
cd "$(dirname "$0")/.."
bash scripts/setup.sh
bash scripts/db.sh
bash scripts/printer.sh
dotnet build src/H1003FT.vbproj
export MONO_IOMAP=all FONTCONFIG_FILE="$PWD/scripts/fonts.conf"
if [ -n "$DISPLAY" ]; then
    mono src/bin/Debug/net48/H1003FT.exe
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/H1003FT.exe
fi
