#!/usr/bin/env bash
# Starts Infringements (TDCS edition) under Mono: builds it, writes the TDCS installation's
# registry values, starts the SQL Server stand-in when nothing listens on its port, then the
# program, on $DISPLAY or else under Xvfb.
set -eu
cd "$(dirname "$0")"
dotnet build src/Infringements.vbproj -nologo -v q -clp:ErrorsOnly
dotnet build stubs/sqlserver/SqlServer.vbproj -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all
server=stubs/sqlserver/bin/Debug/net48/SqlServer.exe
mono $server --setup
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
    setsid nohup mono $server > /tmp/infringements-sqlserver.log 2>&1 &
    sleep 2
fi
if [ -n "${DISPLAY:-}" ]; then
    exec mono src/bin/Debug/net48/Infringements.exe
else
    exec xvfb-run -a -s "-screen 0 1280x1024x24" mono src/bin/Debug/net48/Infringements.exe
fi
