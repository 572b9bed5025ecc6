#!/bin/bash
# Builds everything, starts the SQL Server stand-in on a free loopback port and the installer
# stand-in in a scratch folder, runs the xunit tests under mono and Xvfb, and prints
# "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
dotnet build Welvelia.sln -v q -nologo || exit 1
WORK=$(mktemp -d)
export MONO_IOMAP=all MONO_REGISTRY_PATH="$WORK/registry"
PORT=$(python3 -c 'import socket; s=socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])')
PORT2=$(python3 -c 'import socket; s=socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])')
python3 stubs/sqlserver/sqlserver.py --data "$WORK/sql" --port "$PORT" --password Welvelia1 --browser-port 0 > "$WORK/sql.log" 2>&1 &
SQL=$!
python3 stubs/sqlserver/sqlserver.py --data "$WORK/sql2" --port "$PORT2" --password Welvelia1 --browser-port 0 > "$WORK/sql2.log" 2>&1 &
SQL2=$!
trap 'kill $SQL $SQL2 2>/dev/null; rm -rf "$WORK"' EXIT
python3 stubs/installer.py "$WORK/install"
export TEST_SQL_SERVER="127.0.0.1,$PORT" TEST_SQL_SERVER2="127.0.0.1,$PORT2" TEST_SQL_PASSWORD=Welvelia1
for LOG in "$WORK/sql.log" "$WORK/sql2.log"; do
    for i in $(seq 100); do grep -q 'listening on' "$LOG" && break; sleep 0.2; done
done
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe)
timeout 1500 xvfb-run -a mono "$RUNNER" tests/MeterTests/bin/Debug/net48/MeterTests.dll -parallel none -noshadow -noappdomain -xml "$WORK/results.xml" "$@"
python3 - "$WORK/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse(sys.argv[1]).getroot().find('assembly')
    passed, failed = int(a.get('passed')), int(a.get('failed')) + int(a.get('errors', 0))
except Exception:
    passed, failed = 0, 1
print('%d passed, %d failed' % (passed, failed))
sys.exit(1 if failed or not passed else 0)
PY
