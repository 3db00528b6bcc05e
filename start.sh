#!/usr/bin/env bash
# Starts the program: MariaDB loaded from db/, the build, then Pessoal.exe under Mono
# (under Xvfb where there is no display), with the local stand-ins of the outside services (SIOE, IGEFE, SIGA, SIGE) and of the school's SMTP server, and the web parts.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/load.sh
dotnet build src/Pessoal.vbproj -nologo -v q
exe=src/bin/Debug/net48/Pessoal.exe
dotnet build stubs/ServidorLocal/Arranque/Arranque.vbproj -nologo -v q
mono stubs/ServidorLocal/Arranque/bin/Debug/net48/ServidoresLocais.exe "$exe.config" & servidores=$!
# The web parts (the page of Gestão » Filtros) are served while the screens run; --web serves them alone.
web=; case " $* " in *" --web "*) ;; *) mono "$exe" --web & web=$! ;; esac
trap 'kill $servidores $web' EXIT
if [ -n "${DISPLAY:-}" ]; then mono "$exe" "$@"; else xvfb-run -a mono "$exe" "$@"; fi
