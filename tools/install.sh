#!/usr/bin/env bash
# Installs from Debian what NordeLio needs to build, run and test here: Mono (Windows Forms),
# Xvfb for a display. Does nothing when all of it is there already.
set -euo pipefail
need=()
for pkg in mono-complete xvfb xauth; do
  dpkg -s "$pkg" >/dev/null 2>&1 || need+=("$pkg")
done
if [ ${#need[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
