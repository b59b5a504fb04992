#!/usr/bin/env bash
# Builds the solution and runs every test assembly under Mono, on a display of Xvfb's.
# Closes with the plain line "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build ZNET.sln -c Debug -nologo -v q -clp:ErrorsOnly || exit 1
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
# one Xvfb display of our own for all the test assemblies
out=$(mktemp -d)
# a home of the run's own: Mono keeps the file dialog's last folder there, and a folder gone since
# hangs the dialog
export HOME=$out/home
mkdir -p "$HOME"
Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$out/display" >/dev/null 2>&1 &
xpid=$!
trap 'kill $xpid 2>/dev/null' EXIT
for i in $(seq 100); do [ -s "$out/display" ] && break; sleep 0.1; done
export DISPLAY=:$(head -1 "$out/display")
rc=0
for proj in $(dotnet sln ZNET.sln list | tr '\\' / | grep '^tests/'); do
  name=$(basename "${proj%.*}")
  dll=$(dirname "$proj")/bin/Debug/$name.dll
  [ -f "$dll" ] || { echo "missing $dll"; rc=1; continue; }
  timeout 300 mono "$runner" "$dll" -noshadow -xml "$out/$name.xml" || rc=1
done
python3 - "$out" <<'PY'
import glob, sys, xml.etree.ElementTree as ET
p = f = s = 0
for x in glob.glob(sys.argv[1] + '/*.xml'):
    for a in ET.parse(x).getroot().iter('assembly'):
        p += int(a.get('passed', 0)); f += int(a.get('failed', 0)) + int(a.get('errors', 0)); s += int(a.get('skipped', 0))
print(f'{p} passed, {f} failed' + (f', {s} skipped' if s else ''))
PY
exit $rc
