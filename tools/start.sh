#!/usr/bin/env bash
# Builds NordeLio and starts it under Mono on a virtual display (Xvfb), in the run folder run/.
# The run folder holds the version server's answer: a file named <URL_VERSION> whose text is
# <VERSION> (WebClient reads a non-URL address as a file of the working folder). Nothing there
# answers the licence, so the start stays on its retry screen.
set -euo pipefail
cd "$(dirname "$0")/.."
bash tools/install.sh
dotnet build src/NordeLio.vbproj -nologo -v:q
mkdir -p run
printf '%s' '<VERSION>' > 'run/<URL_VERSION>'
cd run
MONO_IOMAP=all exec xvfb-run -a mono ../src/bin/Debug/NordeLio.exe
