#!/bin/bash
# Installs what the build and the tests need (Debian packages; NuGet packages come with the build),
# builds LastGen and its tests for net48 and runs the tests under Xvfb with mono.
set -euo pipefail
cd "$(dirname "$0")"
SUDO=""; [ "$(id -u)" = 0 ] || SUDO=sudo
export DEBIAN_FRONTEND=noninteractive
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v xauth >/dev/null \
   || ! command -v cupsd >/dev/null || ! dpkg -s printer-driver-cups-pdf >/dev/null 2>&1; then
  $SUDO apt-get update
  $SUDO apt-get install -y mono-devel xvfb xauth cups printer-driver-cups-pdf
fi
# Mono's print preview needs an installed printer: CUPS with the cups-pdf printer as default.
if ! lpstat -d 2>/dev/null | grep -q PDF; then
  for _ in $(seq 30); do
    lpstat -r 2>/dev/null | grep -q "is running" || $SUDO cupsd 2>/dev/null || true
    $SUDO lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null \
      && $SUDO lpadmin -d PDF && break
    sleep 1
  done
  lpstat -d | grep -q PDF
fi
dotnet build tests/LastGen.Tests/LastGen.Tests.vbproj -c Release -nologo
RUNNER=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
RESULT=$(mktemp)
status=0
MONO_IOMAP=all xvfb-run -a mono "$RUNNER/xunit.console.exe" \
  tests/LastGen.Tests/bin/Release/net48/LastGen.Tests.dll -noshadow -xml "$RESULT" || status=$?
python3 - "$RESULT" <<'PY' || true
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $status
