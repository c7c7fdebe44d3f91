#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build obvezo.slnx -nologo -v q -clp:ErrorsOnly
dotnet build tests/obvezo.Tests/obvezo.Tests.vbproj -nologo -v q -clp:ErrorsOnly
cd tests/obvezo.Tests/bin
set +e
LANG=en_GB.UTF-8 MONO_IOMAP=all timeout 3000 xvfb-run -a -s "-screen 0 1280x1024x24" mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" \
  obvezo.Tests.dll --workers=0 --noresult "$@" | tee test.log
rc=${PIPESTATUS[0]}
sed -n 's/^ *Test Count: [0-9]*, Passed: \([0-9]*\), Failed: \([0-9]*\).*/\1 passed, \2 failed/p' test.log | tail -1
exit $rc
