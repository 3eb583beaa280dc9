#!/usr/bin/env bash
# Builds every project and runs all tests under Mono (Xvfb when there is no DISPLAY).
# Ends with the totals as "N passed, N failed"; exits non-zero when a test fails.
set -eu
cd "$(dirname "$0")"
dotnet build CartaPorte.sln -nologo -v q -clp:ErrorsOnly
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
mkdir -p out
rm -f out/test-results.xml
export MONO_IOMAP=all LANG=es_MX.UTF-8
display=()
[ -n "${DISPLAY:-}" ] || display=(xvfb-run -a)
"${display[@]}" mono "$runner" tests/CartaPorte.Tests/bin/Debug/CartaPorte.Tests.dll \
  -noshadow -parallel none -xml out/test-results.xml || true
python3 - <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse('out/test-results.xml').getroot().find('assembly')
    passed, failed = int(a.get('passed')), int(a.get('failed')) + int(a.get('errors', 0) or 0)
except Exception as e:
    print('no test results:', e); print('0 passed, 1 failed'); sys.exit(1)
print(f'{passed} passed, {failed} failed')
sys.exit(1 if failed or not passed else 0)
PY
