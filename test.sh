#!/bin/bash
# Builds everything and runs all tests under a virtual display, on freshly seeded databases: ./test.sh
set -e
cd "$(dirname "$0")"
./run.sh reseed
dotnet build ZalleVo.sln -nologo -v q -clp:ErrorsOnly
PKGS="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"
export MONO_IOMAP=all
case "${LANG:-C}" in C|C.*|POSIX) export LANG=en_US.UTF-8 ;; esac
rm -f tests/bin/results.xml
set +e
timeout 1200 xvfb-run -a mono "$PKGS/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/ZalleVo.Tests.dll \
  -noshadow -parallel none -xml tests/bin/results.xml
set -e
[ -f tests/bin/results.xml ] || { echo "0 passed, 1 failed"; exit 1; }
python3 - tests/bin/results.xml <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
total, failed, skipped, errors = (int(a.get(k, 0)) for k in ('total', 'failed', 'skipped', 'errors'))
passed = total - failed - skipped
print("%d passed, %d failed%s" % (passed, failed + errors, ", %d skipped" % skipped if skipped else ""))
sys.exit(1 if failed + errors or total == 0 else 0)
PY
