#!/usr/bin/env bash
# Builds everything and runs the tests: MariaDB started and loaded from db/ (the tests' own databases, *_testes,
# too), then the build, then the tests under Xvfb so that forms can be created; they never touch the program's databases.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/load.sh
dotnet build src/Pessoal.vbproj -nologo -v q
xvfb-run -a dotnet test tests/Pessoal.Tests/Pessoal.Tests.vbproj -nologo
