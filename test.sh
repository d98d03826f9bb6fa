#!/usr/bin/env bash
# Builds the program and its tests and runs every test under Mono (README: "Test").
# Needs a display ($DISPLAY, e.g. Xvfb :99) and the ja_JP.UTF-8 locale.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/SVWEBAPI.Tests.vbproj -v q -nologo
dotnet build stubs/sqlserver/SqlServerStub.vbproj -v q -nologo
export LANG=ja_JP.UTF-8 MONO_IOMAP=all
RUNNER=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
set +e
# Into a file, not a pipe: the stand-ins a test starts would hold a pipe open after a hang's timeout.
timeout 1200 mono "$RUNNER" tests/bin/Debug/SVWEBAPI.Tests.dll -noappdomain -parallel none -xml tests/bin/results.xml > tests/bin/run.log 2>&1
RC=$?
grep -v '^\s*at \|^X11 Error\|^  \(Error\|Request\|Resource ID\|Serial\|Hwnd\|Control\):' tests/bin/run.log
set -e
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse('tests/bin/results.xml').getroot().find('assembly')
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors'))} failed")
PY
exit $RC
