#!/usr/bin/env bash
# Installs what is missing, starts MariaDB with the schema, builds, and runs the VB xunit tests
# under mono and Xvfb with the console runner that sits beside them.
set -euo pipefail
cd "$(dirname "$0")/.."
bash tools/setup.sh
dotnet build tests/Monitor.Tests/Monitor.Tests.vbproj -nologo -v q
cd tests/Monitor.Tests/bin/Debug
set +e
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1600x1000x24" \
  mono xunit.console.exe Monitor.Tests.dll -noappdomain -parallel none 2>&1 | tee /tmp/monitor-tests.log
code=${PIPESTATUS[0]}
set -e
# A closing line that counts: N passed, N failed.
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' /tmp/monitor-tests.log | tail -1 |
  awk -F'[:,] *' '{ print "tests: " $2 - $4 - $6 " passed, " $4 + $6 " failed" }'
exit "$code"
