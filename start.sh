#!/usr/bin/env bash
# Starts the program: MariaDB loaded from db/, the build, then Pessoal.exe under Mono
# (under Xvfb where there is no display).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/load.sh
dotnet build src/Pessoal.vbproj -nologo -v q
exe=src/bin/Debug/net48/Pessoal.exe
if [ -n "${DISPLAY:-}" ]; then mono "$exe" "$@"; else xvfb-run -a mono "$exe" "$@"; fi
