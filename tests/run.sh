#!/bin/bash
# Builds the program and its tests and runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q BMXRace.Tests.vbproj
# The stand-in of the separate update program, which the software-update test starts.
dotnet build -nologo -v q ../stubs/BMX_Race_Updates/BMX_Race_Updates.vbproj
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
rm -f bin/results.xml
status=0
FONTCONFIG_FILE="$PWD/fonts.conf" MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" bin/Debug/net48/BMXRace.Tests.dll -noshadow -xml bin/results.xml "$@" || status=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse('bin/results.xml').getroot().find('assembly')
print(f"Tests: {int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $status
