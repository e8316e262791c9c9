#!/usr/bin/env bash
# Builds everything and runs the NUnit tests under Mono: starts PostgreSQL with the test database
# (lordaren_test) and, without a DISPLAY, an Xvfb display. Prints "N passed, N failed"; exits non-zero
# when the build breaks or a test fails.
set -euo pipefail
cd "$(dirname "$0")/.."
.ci/db-setup.sh lordaren_test
export LORDAREN_CONNECTION="Host=localhost;Database=lordaren_test;Username=lordaren;Password=lordaren"
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  export DISPLAY=:99
  sleep 1
fi
stubs/printer-queue.sh
dotnet build LordarenElevage.sln -nologo -v:q
runner=$(ls -d ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe)
rc=0
MONO_IOMAP=all mono "$runner" tests/bin/Debug/net48/Tests.dll --noheader --inprocess --result=TestResult.xml || rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
r = ET.parse("TestResult.xml").getroot()
print(f"{r.get('passed')} passed, {r.get('failed')} failed")
PY
exit $rc
