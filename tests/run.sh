#!/bin/bash
# Builds the program and its tests and runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q BMXRace.Tests.vbproj
# The stand-in of the separate update program, which the software-update test starts.
dotnet build -nologo -v q ../stubs/BMX_Race_Updates/BMX_Race_Updates.vbproj
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
rm -f bin/results.xml
# libgdiplus under Mono now and then aborts the whole runner natively; such a run (no results
# file) is run once more. A run that reports failed tests is not.
for try in 1 2; do
    status=0
    FONTCONFIG_FILE="$PWD/fonts.conf" MONO_IOMAP=all MONO_DEBUG=no-gdb-backtrace timeout -k 10 1500 \
        xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" bin/Debug/net48/BMXRace.Tests.dll -noshadow -xml bin/results.xml "$@" || status=$?
    [ -f bin/results.xml ] && break
done
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse('bin/results.xml').getroot().find('assembly')
print(f"Tests: {int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $status
