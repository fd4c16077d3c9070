#!/usr/bin/env bash
# Builds NordeLio, starts the server stand-in in the background, and starts NordeLio under Mono on a virtual display (Xvfb), in the run folder run/.
# The run folder holds the version server's answer: a file named <URL_VERSION> whose text is
# <VERSION> (WebClient reads a non-URL address as a file of the working folder). Nothing there
# answers the licence, so the start stays on its retry screen.
set -euo pipefail
cd "$(dirname "$0")/.."
bash tools/install.sh
dotnet build src/NordeLio.vbproj -nologo -v:q
dotnet build stubs/Servidor/Servidor.vbproj -nologo -v:q
mkdir -p run
# The server stand-in first, in the background, keeping its data in run/servidor_datos.
(echo > /dev/tcp/127.0.0.1/8750) 2>/dev/null || (cd run && nohup mono ../stubs/Servidor/bin/Debug/Servidor.exe 8750 servidor_datos > servidor.log 2>&1 &)
printf '%s' '<VERSION>' > 'run/<URL_VERSION>'
cd run
MONO_IOMAP=all exec xvfb-run -a mono ../src/bin/Debug/NordeLio.exe
