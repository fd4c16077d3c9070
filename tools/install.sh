#!/usr/bin/env bash
# Installs from Debian what NordeLio needs to build, run and test here: Mono (Windows Forms),
# Xvfb for a display, ffmpeg for the video clips, poppler-utils and LibreOffice (writer, no GUI)
# for PDF and Word imports. Does nothing when all of it is there already.
set -euo pipefail
need=()
for pkg in mono-complete xvfb xauth ffmpeg poppler-utils libreoffice-writer-nogui; do
  dpkg -s "$pkg" >/dev/null 2>&1 || need+=("$pkg")
done
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
