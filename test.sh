#!/usr/bin/env bash
# Builds everything and runs the tests: MariaDB started and loaded from db/ (the tests' own databases, *_testes,
# too), then the build, then the tests under Xvfb so that forms can be created; they never touch the program's databases.
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# Mono 6.8 and libgdiplus at times abort the test process from the finalizer thread (a double free while a collected
# font or delegate is freed natively): a native crash ends the process at once (no-gdb-backtrace, where Mono's crash
# dumper hung; or, seldom, it hangs), and a run so aborted is run again on freshly loaded databases, three runs at most.
# A test host that hangs (no test ends for 3 minutes; the longest test takes seconds) is ended as crashed, and so run
# again too. A failing test fails at once.
export MONO_DEBUG=no-gdb-backtrace
dotnet build src/Pessoal.vbproj -nologo -v q
saida=$(mktemp)
for vez in 1 2 3; do
  bash db/load.sh
  estado=0
  xvfb-run -a dotnet test tests/Pessoal.Tests/Pessoal.Tests.vbproj -nologo --blame-hang-timeout 3m --blame-hang-dump-type none 2>&1 | tee "$saida" || estado=$?
  if [ "$estado" -eq 0 ] || ! grep -q "Test host process crashed" "$saida"; then break; fi
done
rm -f "$saida"
exit "$estado"
