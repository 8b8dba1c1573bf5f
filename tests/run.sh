#!/usr/bin/env bash
# Builds the program and its tests and runs them under Mono; installs what is missing first.
set -uo pipefail
cd "$(dirname "$0")/.."
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v Xvfb >/dev/null || need="$need xvfb"
command -v sqlite3 >/dev/null || need="$need sqlite3"
dpkg -s fonts-crosextra-carlito >/dev/null 2>&1 || need="$need fonts-crosextra-carlito"
if [ -n "$need" ]; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null || exit 1
fi
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :93 -screen 0 1024x768x24 >/dev/null 2>&1 & xvfb=$!
    trap 'kill $xvfb' EXIT
    export DISPLAY=:93
    sleep 1
fi
dotnet build tests/DalnoLix.Tests/DalnoLix.Tests.vbproj -nologo -v:q || exit 1
# Mono's Windows Forms now and then fails to open the X display when it first starts in a process
# ("Could not open display"); that failure is the same for every test of that run, so the run is
# made again, up to three times in all. Any other failure stands.
for attempt in 1 2 3; do
    out=$(mktemp -d)
    HOME="$out" MONO_IOMAP=all mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe \
        src/bin/Debug/DalnoLix.Tests.dll -parallel none -noshadow -xml "$out/results.xml" 2>&1 | tee "$out/log"
    rc=${PIPESTATUS[0]}
    grep -q "Could not open display" "$out/log" || break
done
python3 - "$out/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
total, failed, skipped = int(a.get("total")), int(a.get("failed")) + int(a.get("errors", 0)), int(a.get("skipped"))
print(f"{total - failed - skipped} passed, {failed} failed, {skipped} skipped")
PY
exit $rc
