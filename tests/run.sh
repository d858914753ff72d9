#!/usr/bin/env bash
# Builds the solution and runs the tests under Mono and Xvfb, with the web server stand-in on port
# $PORT (a fresh members file); prints "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build BraroVan.sln -nologo -v q 2>&1 | grep -E " error |Error\(s\)" | grep -v "^ *0 Error" ; [ ${PIPESTATUS[0]} -eq 0 ] || exit 1
port=${PORT:-8098}
export MONO_IOMAP=all LANG=ko_KR.UTF-8 PATH="$PWD/stubs/bin:$PATH" http_proxy=http://127.0.0.1:$port no_proxy=
export WEBSERVER_MEMBERS=$(mktemp) HOSTPROGS_LOG=$(mktemp)
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd bin
mono WebServer.exe "$port" >/tmp/webserver-test.log 2>&1 & srv=$!
sleep 1
rm -f ../TestResults.xml
timeout -k 10 ${TEST_TIMEOUT:-300} xvfb-run -a -n $port mono "$runner" BraroVan.Tests.dll -xml ../TestResults.xml -parallel none -noshadow "$@"
rc=$?
kill $srv
python3 - <<'PY'
import xml.etree.ElementTree as E, os
if not os.path.exists('../TestResults.xml'): exit(print('no results (timed out?)'))
a=E.parse('../TestResults.xml').getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
