#!/usr/bin/env bash
# Installs, starts PostgreSQL, loads the database, builds and runs the tests (xunit under Mono
# and Xvfb). Ends non-zero when a test fails.
source "$(dirname "$0")/setup.sh"
dotnet build "$ROOT/tests/PrilaTor.Tests.vbproj" -c Release -v q -nologo
T="$ROOT/tests/bin/Release/net48"
# The runner sits beside the tests, so the program's StartupPath is that folder.
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/"* "$T/"
prepara_carpeta "$T"
cd "$T"
rm -f resultados.xml
set +e
timeout 3000 xvfb-run -a -s "-screen 0 1280x1024x24" mono xunit.console.exe PrilaTor.Tests.dll -noshadow -noappdomain -xml resultados.xml "$@"
set -e
# The result is the runner's report (Mono's WinForms may still crash finalizing forms at exit).
python3 - <<'PY'
import sys, xml.etree.ElementTree as E
a = E.parse("resultados.xml").getroot().find("assembly")
falla = int(a.get('failed')) + int(a.get('errors', 0))
print(f"Tests: {a.get('passed')} passed, {falla} failed, {a.get('skipped')} skipped")
sys.exit(1 if falla or int(a.get('total')) == 0 else 0)
PY
