#!/usr/bin/env bash
# Builds the program, the SQL Server stand-in and the tests, and runs the tests under Mono and Xvfb.
# The tests get their own home folder, registry and catalog, and a stand-in on port $TEST_SQL_PORT (14330).
set -eu
cd "$(dirname "$0")/.."
dotnet build stubs/sqlserver/SqlServer.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build tests/Infringements.Tests.vbproj -nologo -v q -clp:ErrorsOnly

runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net452
work=$(mktemp -d)
export HOME=$work/home MONO_REGISTRY_PATH=$work/registry MONO_IOMAP=all
mkdir -p "$HOME" "$MONO_REGISTRY_PATH"
mono stubs/sqlserver/bin/Debug/net48/SqlServer.exe --port "${TEST_SQL_PORT:-14330}" --data "$work/data" &
server=$!
trap 'kill $server 2>/dev/null; rm -rf "$work"' EXIT
sleep 2

# The runner goes beside the tests, so that Application.StartupPath is the program's folder. The
# tests run in the runner's own domain: unloading a test domain sometimes hangs Mono's timer thread.
# The results decide, not the runner's exit code: at exit Mono sometimes aborts its timer thread
# mid-sort, which fails the runner after every test has finished and passed.
cp "$runner"/xunit.* tests/bin/Debug/net48/
xvfb-run -a mono tests/bin/Debug/net48/xunit.console.exe tests/bin/Debug/net48/Infringements.Tests.dll -parallel none -noshadow -noappdomain -xml "$work/results.xml" || true
python3 - "$work/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
passed, failed = int(a.get('passed')), int(a.get('failed')) + int(a.get('errors', 0))
print(f"{passed} passed, {failed} failed, {int(a.get('skipped'))} skipped")
sys.exit(1 if failed or not passed else 0)
PY
