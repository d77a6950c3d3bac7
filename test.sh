#!/bin/bash
# Builds ZalraNor, the stand-ins and the tests, then runs the tests under Xvfb with a fresh HOME
# (an empty registry) and the xdg-open stand-in first on PATH. NoXaraTests runs on its own, with a
# HOME that has no Xara key at all. Ends with the line "N passed, N failed".
set -e -o pipefail
cd "$(dirname "$0")"
dotnet build stubs -o stubs/bin
dotnet build tests -o tests/bin/out
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
status=0 passed=0 failed=0
for filter in "-class ZalraNor.Tests.NoXaraTests" "-noclass ZalraNor.Tests.NoXaraTests"; do
  export HOME=$(mktemp -d /tmp/zalranor-tests.XXXXXX)
  xvfb-run -a mono "$runner" tests/bin/out/ZalraNor.Tests.dll -noshadow $filter "$@" | tee "$HOME/run.log" || status=1
  read -r total errors fails < <(sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' "$HOME/run.log")
  passed=$((passed + ${total:-0} - ${errors:-0} - ${fails:-0})) failed=$((failed + ${errors:-0} + ${fails:-0}))
  [ -n "$total" ] || status=1
done
echo "$passed passed, $failed failed"
exit $status
