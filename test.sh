#!/usr/bin/env bash
# Builds the program, the stand-ins in stubs/ and the tests, then runs the tests under Mono.
# The runner works from the tests' output folder, which holds the program's data beside it.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/BP763.Tests.vbproj -nologo -v q
cd tests/bin/Debug
# The PDF viewer stand-in, registered where the brochure icon looks for a viewer.
MONO_REGISTRY_PATH=$(../../../stubs/PodgladPdf/rejestruj.sh .)
export MONO_REGISTRY_PATH
run=(timeout 1800 mono xunit.console.exe BP763.Tests.dll -noappdomain -parallel none -xml wyniki.xml "$@")
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}"); fi
rm -f wyniki.xml
set +e
MONO_IOMAP=all "${run[@]}"
rc=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("wyniki.xml").getroot().find("assembly")
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed, {a.get('skipped')} skipped")
PY
exit $rc
