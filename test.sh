#!/bin/bash
# Builds ZalraNor, the stand-ins and the tests, then runs the tests under Xvfb with a fresh HOME
# (an empty registry) and the xdg-open stand-in first on PATH. NoXaraTests runs on its own, with a
# HOME that has no Xara key at all.
set -e
cd "$(dirname "$0")"
dotnet build stubs -o stubs/bin
dotnet build tests -o tests/bin/out
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
for filter in "-class ZalraNor.Tests.NoXaraTests" "-noclass ZalraNor.Tests.NoXaraTests"; do
  export HOME=$(mktemp -d /tmp/zalranor-tests.XXXXXX)
  xvfb-run -a mono "$runner" tests/bin/out/ZalraNor.Tests.dll -noshadow $filter "$@"
done
