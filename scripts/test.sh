#!/usr/bin/env bash
# Installs, starts PostgreSQL, loads the database, builds and runs the tests (xunit under Mono
# and Xvfb). Ends non-zero when a test fails.
source "$(dirname "$0")/setup.sh"
dotnet build "$ROOT/tests/PrilaTor.Tests.vbproj" -c Release -v q -nologo
T="$ROOT/tests/bin/Release/net48"
# The runner sits beside the tests, so the program's StartupPath is that folder.
cp "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/"* "$T/"
prepara_carpeta "$T"
cd "$T"
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe PrilaTor.Tests.dll -noshadow -noappdomain -xml resultados.xml "$@"
rc=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse("resultados.xml").getroot().find("assembly")
print(f"Tests: {a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed, {a.get('skipped')} skipped")
PY
exit $rc
