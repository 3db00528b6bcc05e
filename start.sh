#!/usr/bin/env bash
# Starts the program: MariaDB loaded from db/, the build, then Pessoal.exe under Mono
# (under Xvfb where there is no display), with the local stand-ins of the outside services (SIOE, IGEFE, SIGA, SIGE).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/load.sh
dotnet build src/Pessoal.vbproj -nologo -v q
exe=src/bin/Debug/net48/Pessoal.exe
dotnet build stubs/ServidorLocal/Arranque/Arranque.vbproj -nologo -v q
mono stubs/ServidorLocal/Arranque/bin/Debug/net48/ServidoresLocais.exe "$exe.config" & servidores=$!
trap 'kill $servidores' EXIT
if [ -n "${DISPLAY:-}" ]; then mono "$exe" "$@"; else xvfb-run -a mono "$exe" "$@"; fi
