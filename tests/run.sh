#!/usr/bin/env bash
# Builds the add-in, the stand-ins and the tests, installs the MASTER data as the README says, and runs the tests
# with xunit's console runner under Mono. Prints "N passed, N failed" last; exits non-zero when a test fails.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q -clp:ErrorsOnly || exit 1
export MONO_IOMAP=all
mono stubs/WordHost/bin/Debug/WordHost.exe --install || exit 1
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
mono "$runner" tests/bin/Debug/Tests.dll -noshadow -xml /tmp/xunit.xml
rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('/tmp/xunit.xml').getroot().find('assembly')
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $rc
