#!/usr/bin/env bash
# Builds NordeLio and starts it under Mono on a virtual display (Xvfb).
set -euo pipefail
cd "$(dirname "$0")/.."
bash tools/install.sh
dotnet build src/NordeLio.vbproj -nologo -v:q
if ! grep -q 'OnCreateMainForm' src/My/MyApplication.Designer.vb || grep -q 'MyApplication.Designer.vb' src/NordeLio.vbproj; then
  echo "Built. The start screen (Inicio) is not in the build yet: nothing to start."
  exit 0
fi
