#!/usr/bin/env bash
# Builds every part of the suite that is in the build, then runs the xunit tests under Mono.
set -uo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
cd "$root"
export MONO_IOMAP=all
# Now and then Mono 6.8 with libgdiplus 6.1 aborts in native code (seen: GdipDeleteFont freeing a font, about one
# run in seven, in a different test each time): the crash ends at once instead of waiting on its report, and a run
# that Mono ended that way is run once more.
export MONO_DEBUG=no-gdb-backtrace
dotnet build tests/AudioSuite.Tests/AudioSuite.Tests.vbproj -nologo -v q -clp:ErrorsOnly || { echo "build failed"; exit 1; }
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
mkdir -p tests/out
for run in 1 2; do
    rm -f tests/out/results.xml
    # a test left waiting on a dialog ends the run instead of holding it
    timeout 1800 xvfb-run -a mono "$runner" tests/AudioSuite.Tests/bin/Debug/AudioSuite.Tests.dll -noshadow -parallel none -xml tests/out/results.xml "$@"
    code=$?
    [ $code -eq 134 ] || [ $code -eq 139 ] || break
    echo "Mono crashed (exit $code); the tests run again"
done
python3 - <<'PY'
import xml.etree.ElementTree as ET
try:
    a = ET.parse("tests/out/results.xml").getroot().find("assembly")
    print(f"{a.get('passed')} passed, {a.get('failed')} failed")
except Exception as e:
    print(f"0 passed, 1 failed")
PY
exit $code
