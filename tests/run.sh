#!/usr/bin/env bash
# The test command: builds the solution, runs both test assemblies under Mono on a virtual display,
# and prints "N passed, N failed" last. It fails when a test fails.
set -u
cd "$(dirname "$0")/.."
dotnet build CyriNix.sln -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe)
result=tests/TestResult.xml
rm -f "$result"
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" --noheader --result="$result" \
    tests/CyriNix.Tests/bin/Debug/net48/CyriNix.Tests.dll tests/TorteTra.Tests/bin/Debug/net48/TorteTra.Tests.dll
python3 - "$result" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    run = ET.parse(sys.argv[1]).getroot()
    passed, failed = int(run.get("passed")), int(run.get("failed"))
except Exception:
    passed, failed = 0, 1
print(f"{passed} passed, {failed} failed")
sys.exit(1 if failed else 0)
PY
