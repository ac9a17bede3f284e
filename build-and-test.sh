#!/usr/bin/env bash
# Builds both parts, the stand-ins and the tests, then runs the tests under Mono and Xvfb.
# Ends with a line "N passed, N failed"; exits non-zero when a test fails.
set -uo pipefail
cd "$(dirname "$0")"
dotnet build autoEPG.slnx -nologo -v quiet || exit 1
out=Tests/bin/Debug/net48
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* "$out"/
ftp_root=$(mktemp -d)
mkdir -p "$ftp_root/htdocs/XMLTV"
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d "$ftp_root" -u epg -P epg >/dev/null 2>&1 &
ftp_pid=$!
trap 'kill $ftp_pid 2>/dev/null; rm -rf "$ftp_root"' EXIT
export AUTOEPG_FTP="127.0.0.1:2121" AUTOEPG_FTP_ROOT="$ftp_root" MONO_IOMAP=all
rm -f "$out/results.xml"
# The windows' threads may keep Mono from exiting after the run; the results are written by then.
(cd "$out" && timeout -k 10 1200 xvfb-run -a -s "-screen 0 1024x768x24" mono xunit.console.exe autoEPG.Tests.dll -parallel none -noshadow -noappdomain -xml results.xml)
python3 - "$out/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    failed = int(a.get('failed')) + int(a.get('errors', 0))
    print(f"{a.get('passed')} passed, {failed} failed")
except Exception:
    print("0 passed, 1 failed")
    failed = 1
sys.exit(1 if failed else 0)
PY
