#!/usr/bin/env bash
# Builds the solution and runs the tests under Mono and Xvfb; prints "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build BraroVan.sln -nologo -v q 2>&1 | grep -E "error|Warn.*[1-9] |Error\(s\)" | grep -v "^ *0 Error" ; [ ${PIPESTATUS[0]} -eq 0 ] || exit 1
export MONO_IOMAP=all
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd bin
xvfb-run -a mono "$runner" BraroVan.Tests.dll -xml ../TestResults.xml -parallel none -noshadow "$@"
rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as E
a=E.parse('../TestResults.xml').getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
