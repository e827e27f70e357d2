#!/bin/bash
# Installs what a fresh Debian machine lacks for building, testing and starting H1003FT.
set -e
pkgs="mono-devel xvfb xauth mariadb-server fonts-noto-cjk fonts-ipafont-gothic cups printer-driver-cups-pdf poppler-utils"
missing=""
for p in $pkgs; do dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"; done
if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi
