#!/usr/bin/env bash
# Builds the program and its tests, runs the tests under Mono inside Xvfb and prints
# "N passed, N failed" as the closing line. Exits non-zero when the build or a test fails.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build tests/MilazoRenteRa.Tests.vbproj -nologo -v q || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
result=tests/bin/TestResults.xml
rm -f "$result"
# A home folder of its own: the settings the tests write (Mono's registry) stay out of the user's.
home=$(mktemp -d)
HOME="$home" xvfb-run -a mono "$runner" tests/bin/Debug/net48/MilazoRenteRa.Tests.dll -xml "$result" -parallel none "$@"
code=$?
rm -rf "$home"
if [ -f "$result" ]; then
  python3 - "$result" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().findall('assembly')
p = sum(int(x.get('passed', 0)) for x in a)
f = sum(int(x.get('failed', 0)) + int(x.get('errors', 0)) for x in a)
s = sum(int(x.get('skipped', 0)) for x in a)
print(f"{p} passed, {f} failed" + (f", {s} skipped" if s else ""))
PY
else
  echo "0 passed, 1 failed"
  [ $code -ne 0 ] || code=1
fi
exit $code
